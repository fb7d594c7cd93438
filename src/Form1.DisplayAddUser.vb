' Two button handlers share one counter stored as the registry value timesrun under
' HKEY_LOCAL_MACHINE\Software\geb1. Each click reads that value, moves it one step along the fixed
' chain a1, a, b, c, d, ee, ff, g through z, aa, bb, cc, dd, and then opens a new display or
' adduser form and hides this one. Once the stored value is dd, the value is left unchanged and
' the order form opens instead. Clicks on either button advance the same counter, so the steps
' used by one handler are gone for the other.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click opens a fresh display form. Counting the branches, a start value of a1 allows 30
    ''' clicks that write a new value, through dd, and the 31st click shows order instead.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        ' A new display instance is built on every click, so earlier instances are not reused.
        Dim display As New display
        Dim hklm, hklmgeb1 As RegistryKey
        Dim order As New order
        ' The second argument asks for write access, so this handler only works with permission to
        ' write under HKEY_LOCAL_MACHINE.
        hklm = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise. On a first run
        ' the timesrun value is therefore absent.
        hklmgeb1 = hklm.CreateSubKey("geb1")
        ' This creates a subkey named timesrun. The counter is a value of that name on geb1
        ' itself, so this subkey is not what GetValue reads.
        hklmgeb1.CreateSubKey("timesrun")
        Dim main As Object
        ' GetValue returns Nothing when the value has not been written yet. Main is typed Object,
        ' so the comparisons below are late-bound.
        main = hklmgeb1.GetValue("timesrun")
        ' The branches are tested in chain order and the first match wins. If the stored value
        ' matches no entry, no branch runs, nothing is written and this form stays visible.
        If main = a1 Then
            ' The next step is saved before the form is shown, so the count is already stored when
            ' the new form appears.
            hklmgeb1.SetValue("timesrun", a)
            display.Show()
            Me.Hide()
        ElseIf main = a Then
            hklmgeb1.SetValue("timesrun", b)
            display.Show()
            Me.Hide()
        ElseIf main = b Then
            hklmgeb1.SetValue("timesrun", c)
            display.Show()
            Me.Hide()
        ElseIf main = c Then
            hklmgeb1.SetValue("timesrun", d)
            display.Show()
            Me.Hide()
        ElseIf main = d Then
            hklmgeb1.SetValue("timesrun", ee)
            display.Show()
            Me.Hide()
        ElseIf main = ee Then
            hklmgeb1.SetValue("timesrun", ff)
            display.Show()
            Me.Hide()
        ElseIf main = ff Then
            hklmgeb1.SetValue("timesrun", g)
            display.Show()
            Me.Hide()
        ElseIf main = g Then
            hklmgeb1.SetValue("timesrun", h)
            display.Show()
            Me.Hide()
        ElseIf main = h Then
            hklmgeb1.SetValue("timesrun", i)
            display.Show()
            Me.Hide()
        ElseIf main = i Then
            hklmgeb1.SetValue("timesrun", j)
            display.Show()
            Me.Hide()
        ElseIf main = j Then
            hklmgeb1.SetValue("timesrun", k)
            display.Show()
            Me.Hide()
        ElseIf main = k Then
            hklmgeb1.SetValue("timesrun", l)
            display.Show()
            Me.Hide()
        ElseIf main = l Then
            hklmgeb1.SetValue("timesrun", m)
            display.Show()
            Me.Hide()
        ElseIf main = m Then
            hklmgeb1.SetValue("timesrun", n)
            display.Show()
            Me.Hide()
        ElseIf main = n Then
            hklmgeb1.SetValue("timesrun", o)
            display.Show()
            Me.Hide()
        ElseIf main = o Then
            hklmgeb1.SetValue("timesrun", p)
            display.Show()
            Me.Hide()
        ElseIf main = p Then
            hklmgeb1.SetValue("timesrun", q)
            display.Show()
            Me.Hide()
        ElseIf main = q Then
            hklmgeb1.SetValue("timesrun", r)
            display.Show()
            Me.Hide()
        ElseIf main = r Then
            hklmgeb1.SetValue("timesrun", s)
            display.Show()
            Me.Hide()
        ElseIf main = s Then
            hklmgeb1.SetValue("timesrun", t)
            display.Show()
            Me.Hide()
        ElseIf main = t Then
            hklmgeb1.SetValue("timesrun", u)
            display.Show()
            Me.Hide()
        ElseIf main = u Then
            hklmgeb1.SetValue("timesrun", v)
            display.Show()
            Me.Hide()
        ElseIf main = v Then
            hklmgeb1.SetValue("timesrun", w)
            display.Show()
            Me.Hide()
        ElseIf main = w Then
            hklmgeb1.SetValue("timesrun", x)
            display.Show()
            Me.Hide()
        ElseIf main = x Then
            hklmgeb1.SetValue("timesrun", y)
            display.Show()
            Me.Hide()
        ElseIf main = y Then
            hklmgeb1.SetValue("timesrun", z)
            display.Show()
            Me.Hide()
        ElseIf main = z Then
            hklmgeb1.SetValue("timesrun", aa)
            display.Show()
            Me.Hide()
        ElseIf main = aa Then
            hklmgeb1.SetValue("timesrun", bb)
            display.Show()
            Me.Hide()
        ElseIf main = bb Then
            hklmgeb1.SetValue("timesrun", cc)
            display.Show()
            Me.Hide()
        ElseIf main = cc Then
            hklmgeb1.SetValue("timesrun", dd)
            display.Show()
            Me.Hide()
        ElseIf main = dd Then
            ' This is the end of the chain. The value is not rewritten, so every later click on
            ' either button also lands here and shows order.
            order.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' This handler uses the same steps and the same counter as Button33_Click, but it opens
    ''' adduser instead of display. A change to the chain must be made in both handlers, or the two
    ''' buttons will step the value differently.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim adduser As New adduser
        Dim hklm, hklmgeb1 As RegistryKey
        Dim order As New order
        ' This opens Software with write access, as the other handler does, so it needs the same
        ' permission under HKEY_LOCAL_MACHINE.
        hklm = Registry.LocalMachine.OpenSubKey("Software", True)
        hklmgeb1 = hklm.CreateSubKey("geb1")
        ' This subkey has the same name as the counter value but does not hold it. The value read
        ' below lives directly on geb1.
        hklmgeb1.CreateSubKey("timesrun")
        Dim main As Object
        main = hklmgeb1.GetValue("timesrun")
        ' As in the other handler, an absent or unmatched value makes no branch run, so the click
        ' neither advances the counter nor changes the screen.
        If main = a1 Then
            ' For example, if the stored value is a1, the click writes a, opens adduser and hides
            ' this form. The next click from either button then starts from a.
            hklmgeb1.SetValue("timesrun", a)
            adduser.Show()
            Me.Hide()
        ElseIf main = a Then
            hklmgeb1.SetValue("timesrun", b)
            adduser.Show()
            Me.Hide()
        ElseIf main = b Then
            hklmgeb1.SetValue("timesrun", c)
            adduser.Show()
            Me.Hide()
        ElseIf main = c Then
            hklmgeb1.SetValue("timesrun", d)
            adduser.Show()
            Me.Hide()
        ElseIf main = d Then
            hklmgeb1.SetValue("timesrun", ee)
            adduser.Show()
            Me.Hide()
        ElseIf main = ee Then
            hklmgeb1.SetValue("timesrun", ff)
            adduser.Show()
            Me.Hide()
        ElseIf main = ff Then
            hklmgeb1.SetValue("timesrun", g)
            adduser.Show()
            Me.Hide()
        ElseIf main = g Then
            hklmgeb1.SetValue("timesrun", h)
            adduser.Show()
            Me.Hide()
        ElseIf main = h Then
            hklmgeb1.SetValue("timesrun", i)
            adduser.Show()
            Me.Hide()
        ElseIf main = i Then
            hklmgeb1.SetValue("timesrun", j)
            adduser.Show()
            Me.Hide()
        ElseIf main = j Then
            hklmgeb1.SetValue("timesrun", k)
            adduser.Show()
            Me.Hide()
        ElseIf main = k Then
            hklmgeb1.SetValue("timesrun", l)
            adduser.Show()
            Me.Hide()
        ElseIf main = l Then
            hklmgeb1.SetValue("timesrun", m)
            adduser.Show()
            Me.Hide()
        ElseIf main = m Then
            hklmgeb1.SetValue("timesrun", n)
            adduser.Show()
            Me.Hide()
        ElseIf main = n Then
            hklmgeb1.SetValue("timesrun", o)
            adduser.Show()
            Me.Hide()
        ElseIf main = o Then
            hklmgeb1.SetValue("timesrun", p)
            adduser.Show()
            Me.Hide()
        ElseIf main = p Then
            hklmgeb1.SetValue("timesrun", q)
            adduser.Show()
            Me.Hide()
        ElseIf main = q Then
            hklmgeb1.SetValue("timesrun", r)
            adduser.Show()
            Me.Hide()
        ElseIf main = r Then
            hklmgeb1.SetValue("timesrun", s)
            adduser.Show()
            Me.Hide()
        ElseIf main = s Then
            hklmgeb1.SetValue("timesrun", t)
            adduser.Show()
            Me.Hide()
        ElseIf main = t Then
            hklmgeb1.SetValue("timesrun", u)
            adduser.Show()
            Me.Hide()
        ElseIf main = u Then
            hklmgeb1.SetValue("timesrun", v)
            adduser.Show()
            Me.Hide()
        ElseIf main = v Then
            hklmgeb1.SetValue("timesrun", w)
            adduser.Show()
            Me.Hide()
        ElseIf main = w Then
            hklmgeb1.SetValue("timesrun", x)
            adduser.Show()
            Me.Hide()
        ElseIf main = x Then
            hklmgeb1.SetValue("timesrun", y)
            adduser.Show()
            Me.Hide()
        ElseIf main = y Then
            hklmgeb1.SetValue("timesrun", z)
            adduser.Show()
            Me.Hide()
        ElseIf main = z Then
            hklmgeb1.SetValue("timesrun", aa)
            adduser.Show()
            Me.Hide()
        ElseIf main = aa Then
            hklmgeb1.SetValue("timesrun", bb)
            adduser.Show()
            Me.Hide()
        ElseIf main = bb Then
            hklmgeb1.SetValue("timesrun", cc)
            adduser.Show()
            Me.Hide()
        ElseIf main = cc Then
            hklmgeb1.SetValue("timesrun", dd)
            adduser.Show()
            Me.Hide()
        ElseIf main = dd Then
            ' Once dd is reached, adduser can no longer be opened from here. The click only shows
            ' order and hides this form.
            order.Show()
            Me.Hide()
        End If
    End Sub
End Class
