' Counts uses of the buttons that open the sysec and internet forms, keeping the count in the
' registry value HKEY_LOCAL_MACHINE\Software\geb1\timesrun, and also offers an exit button. Each
' counted handler reads the value and finds it in a fixed chain of fields: a1, a, b, c, d, ee, ff,
' g through z, then aa, bb, cc and dd. It writes the next link in the chain, shows its target form
' and hides Form1. When the value equals dd, the order form is shown instead and nothing is
' written. Both handlers share the one value, and the Object comparisons depend on the late
' binding that Option Strict Off allows.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' If the stored value matches none of the fields in the chain, no branch runs, so nothing is
    ''' written and no form is shown.
    ''' </summary>
    Private Sub Button77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button77.Click
        Dim nextForm As New sysec
        Dim mainKey, setting As RegistryKey
        Dim orderForm As New order
        ' Passing True opens Software as writable, which the CreateSubKey and SetValue calls below
        ' need. Writing under HKEY_LOCAL_MACHINE normally requires administrator rights, and
        ' without them this call throws instead of returning a key.
        mainKey = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it exists and creates it otherwise, so a key is available
        ' even on the first click.
        setting = mainKey.CreateSubKey("geb1")
        ' This makes a subkey named timesrun. Subkeys and values are separate in the registry, so
        ' it does not change the timesrun value that is read and written below.
        setting.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value has not been written yet.
        Dim thing As Object = setting.GetValue("timesrun")
        ' Branches are tested in chain order and the first match wins, so if two fields held equal
        ' values, only the earlier branch could ever run.
        If thing = a1 Then
            ' The count is written before the forms change, so it has already advanced even if
            ' showing the next form fails.
            setting.SetValue("timesrun", a)
            nextForm.Show()
            ' Hide leaves Form1 alive, so it keeps its state while the other form is open.
            Me.Hide()
        ElseIf thing = a Then
            setting.SetValue("timesrun", b)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = b Then
            setting.SetValue("timesrun", c)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = c Then
            setting.SetValue("timesrun", d)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = d Then
            setting.SetValue("timesrun", ee)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = ee Then
            setting.SetValue("timesrun", ff)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = ff Then
            setting.SetValue("timesrun", g)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = g Then
            setting.SetValue("timesrun", h)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = h Then
            setting.SetValue("timesrun", i)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = i Then
            setting.SetValue("timesrun", j)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = j Then
            setting.SetValue("timesrun", k)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = k Then
            setting.SetValue("timesrun", l)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = l Then
            setting.SetValue("timesrun", m)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = m Then
            setting.SetValue("timesrun", n)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = n Then
            setting.SetValue("timesrun", o)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = o Then
            setting.SetValue("timesrun", p)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = p Then
            setting.SetValue("timesrun", q)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = q Then
            setting.SetValue("timesrun", r)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = r Then
            setting.SetValue("timesrun", s)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = s Then
            setting.SetValue("timesrun", t)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = t Then
            setting.SetValue("timesrun", u)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = u Then
            setting.SetValue("timesrun", v)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = v Then
            setting.SetValue("timesrun", w)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = w Then
            setting.SetValue("timesrun", x)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = x Then
            setting.SetValue("timesrun", y)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = y Then
            setting.SetValue("timesrun", z)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = z Then
            ' After z the chain continues with aa rather than with another single-letter field.
            setting.SetValue("timesrun", aa)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = aa Then
            setting.SetValue("timesrun", bb)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = bb Then
            setting.SetValue("timesrun", cc)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = cc Then
            setting.SetValue("timesrun", dd)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = dd Then
            ' Terminal link with no SetValue, so the value stays dd and every later click on
            ' either counted button shows the order form. Thirty branches above advance the value,
            ' so if every field in the chain is distinct, a count starting at a1 reaches this
            ' branch on the thirty-first click.
            orderForm.Show()

            Me.Hide()
        End If


    End Sub


    ''' <summary>
    ''' Same chain and registry value as Button77_Click; only the form shown differs. Any change to
    ''' the chain must be made in both handlers, or they will step the shared value differently.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim nextForm As New internet
        Dim mainKey, setting As RegistryKey
        Dim orderForm As New order
        mainKey = Registry.LocalMachine.OpenSubKey("Software", True)
        setting = mainKey.CreateSubKey("geb1")
        setting.CreateSubKey("timesrun")
        Dim thing As Object = setting.GetValue("timesrun")
        If thing = a1 Then
            setting.SetValue("timesrun", a)
            nextForm.Show()
            Me.Hide()
        ElseIf thing = a Then
            setting.SetValue("timesrun", b)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = b Then
            setting.SetValue("timesrun", c)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = c Then
            setting.SetValue("timesrun", d)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = d Then
            setting.SetValue("timesrun", ee)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = ee Then
            setting.SetValue("timesrun", ff)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = ff Then
            setting.SetValue("timesrun", g)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = g Then
            setting.SetValue("timesrun", h)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = h Then
            setting.SetValue("timesrun", i)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = i Then
            setting.SetValue("timesrun", j)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = j Then
            setting.SetValue("timesrun", k)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = k Then
            setting.SetValue("timesrun", l)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = l Then
            setting.SetValue("timesrun", m)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = m Then
            setting.SetValue("timesrun", n)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = n Then
            setting.SetValue("timesrun", o)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = o Then
            setting.SetValue("timesrun", p)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = p Then
            setting.SetValue("timesrun", q)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = q Then
            setting.SetValue("timesrun", r)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = r Then
            setting.SetValue("timesrun", s)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = s Then
            setting.SetValue("timesrun", t)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = t Then
            setting.SetValue("timesrun", u)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = u Then
            setting.SetValue("timesrun", v)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = v Then
            setting.SetValue("timesrun", w)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = w Then
            setting.SetValue("timesrun", x)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = x Then
            setting.SetValue("timesrun", y)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = y Then
            setting.SetValue("timesrun", z)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = z Then
            setting.SetValue("timesrun", aa)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = aa Then
            setting.SetValue("timesrun", bb)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = bb Then
            setting.SetValue("timesrun", cc)
            nextForm.Show()

            Me.Hide()
        ElseIf thing = cc Then
            setting.SetValue("timesrun", dd)
            ' The cc-to-dd step is the last one that still shows the target form.
            nextForm.Show()

            Me.Hide()
        ElseIf thing = dd Then
            orderForm.Show()

            Me.Hide()
        End If


    End Sub


    Private Sub Button74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button74.Click
        ' Exits without touching the registry, so the stored count carries over to the next run.
        Application.Exit()
    End Sub

End Class
