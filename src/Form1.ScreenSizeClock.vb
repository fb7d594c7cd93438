' Two button handlers each open a window: Button46 opens screensize and Button47 opens clock. Each
' also steps a counter value named timesrun on the geb1 key under HKEY_LOCAL_MACHINE\Software. On
' every click the stored value is matched against a fixed chain of fields, starting a1, a, b and
' ending cc, dd. The handler then writes the next field in the chain, shows its window and hides
' Form1. Both handlers read and write the same value, so clicks on either button advance one
' shared sequence. Once the value equals dd, nothing more is written and each click shows the
' order form instead.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the screensize window when the stored step allows it. The chain and branch layout
    ''' match Button47_Click exactly, so any change to the chain must be made in both handlers.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button46.Click
        Dim frm As New screensize
        Dim key1 As Microsoft.Win32.RegistryKey
        Dim key As Microsoft.Win32.RegistryKey
        Dim orderForm As New order
        ' Software is opened writable because CreateSubKey on the next line needs write access to
        ' its parent. OpenSubKey returns Nothing if the key cannot be found, and the next line
        ' would then fail.
        key1 = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the first
        ' click on a fresh machine still gets a key to work with.
        key = key1.CreateSubKey("geb1")
        ' This makes a subkey called timesrun. The value read and written below has the same name
        ' but sits on geb1 itself, so this subkey does not change it.
        key.CreateSubKey("timesrun")

        ' The value is read as Object, so the comparisons below use late-bound equality against
        ' each field. GetValue returns Nothing when the value has never been written.
        Dim regtimes As Object = key.GetValue("timesrun")


        ' The chain is matched in order and each match writes its successor. For example, a stored
        ' value equal to b is replaced by c and the screensize window opens; the next click finds
        ' c and writes d. If the stored value matches no field in the chain, no branch runs and
        ' the click does nothing.
        If regtimes = a1 Then
            ' The new value is written before the window is shown, so the step is used up even if
            ' the window is closed straight away.
            key.SetValue("timesrun", a)
            frm.Show()
            ' Hide keeps Form1 alive for the rest of the run rather than closing it, so it can be
            ' shown again later.
            Me.Hide()
        ElseIf regtimes = a Then
            key.SetValue("timesrun", b)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = b Then
            key.SetValue("timesrun", c)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = c Then
            key.SetValue("timesrun", d)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = d Then
            key.SetValue("timesrun", ee)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = ee Then
            key.SetValue("timesrun", ff)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = ff Then
            key.SetValue("timesrun", g)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = g Then
            key.SetValue("timesrun", h)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = h Then
            key.SetValue("timesrun", i)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = i Then
            key.SetValue("timesrun", j)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = j Then
            key.SetValue("timesrun", k)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = k Then
            key.SetValue("timesrun", l)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = l Then
            key.SetValue("timesrun", m)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = m Then
            key.SetValue("timesrun", n)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = n Then
            key.SetValue("timesrun", o)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = o Then
            key.SetValue("timesrun", p)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = p Then
            key.SetValue("timesrun", q)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = q Then
            key.SetValue("timesrun", r)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = r Then
            key.SetValue("timesrun", s)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = s Then
            key.SetValue("timesrun", t)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = t Then
            key.SetValue("timesrun", u)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = u Then
            key.SetValue("timesrun", v)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = v Then
            key.SetValue("timesrun", w)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = w Then
            key.SetValue("timesrun", x)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = x Then
            key.SetValue("timesrun", y)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = y Then
            key.SetValue("timesrun", z)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = z Then
            key.SetValue("timesrun", aa)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = aa Then
            key.SetValue("timesrun", bb)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = bb Then
            key.SetValue("timesrun", cc)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = cc Then
            key.SetValue("timesrun", dd)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = dd Then
            ' dd ends the chain. This branch writes nothing, so the value stays dd and every later
            ' click on either button opens the order form instead of the requested window.
            orderForm.Show()
            Me.Hide()
        End If




    End Sub

    ''' <summary>
    ''' Runs the same registry walk as Button46_Click but opens the clock window instead. Both
    ''' handlers advance the one shared timesrun value.
    ''' </summary>
    Private Sub Button47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button47.Click
        Dim frm As New clock
        Dim key1 As Microsoft.Win32.RegistryKey
        Dim key As Microsoft.Win32.RegistryKey
        Dim orderForm As New order
        key1 = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        key = key1.CreateSubKey("geb1")
        key.CreateSubKey("timesrun")

        Dim regtimes As Object = key.GetValue("timesrun")


        ' Branch order and successors here must stay identical to those in Button46_Click, because
        ' a value written by one handler is read by the other.
        If regtimes = a1 Then
            key.SetValue("timesrun", a)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = a Then
            key.SetValue("timesrun", b)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = b Then
            key.SetValue("timesrun", c)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = c Then
            key.SetValue("timesrun", d)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = d Then
            key.SetValue("timesrun", ee)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = ee Then
            key.SetValue("timesrun", ff)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = ff Then
            key.SetValue("timesrun", g)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = g Then
            key.SetValue("timesrun", h)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = h Then
            key.SetValue("timesrun", i)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = i Then
            key.SetValue("timesrun", j)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = j Then
            key.SetValue("timesrun", k)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = k Then
            key.SetValue("timesrun", l)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = l Then
            key.SetValue("timesrun", m)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = m Then
            key.SetValue("timesrun", n)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = n Then
            key.SetValue("timesrun", o)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = o Then
            key.SetValue("timesrun", p)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = p Then
            key.SetValue("timesrun", q)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = q Then
            key.SetValue("timesrun", r)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = r Then
            key.SetValue("timesrun", s)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = s Then
            key.SetValue("timesrun", t)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = t Then
            key.SetValue("timesrun", u)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = u Then
            key.SetValue("timesrun", v)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = v Then
            key.SetValue("timesrun", w)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = w Then
            key.SetValue("timesrun", x)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = x Then
            key.SetValue("timesrun", y)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = y Then
            key.SetValue("timesrun", z)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = z Then
            key.SetValue("timesrun", aa)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = aa Then
            key.SetValue("timesrun", bb)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = bb Then
            key.SetValue("timesrun", cc)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = cc Then
            key.SetValue("timesrun", dd)
            frm.Show()
            Me.Hide()
        ElseIf regtimes = dd Then
            ' This is the same final step as in Button46_Click: reaching dd shows the order form
            ' and makes no registry write.
            orderForm.Show()
            Me.Hide()
        End If

    End Sub
End Class
