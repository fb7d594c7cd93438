' Two button handlers share one run counter kept in the registry value "timesrun" under
' HKLM\Software\geb1. Each click reads that value and matches it against a fixed chain of Form1
' members (a1, a, b, ... cc, dd). It writes back the next member in the chain, then shows a new
' form and hides this one. Button57 opens a mouse form and Button56 opens a language form, but
' both step the same value, so clicks on either button count together. Once the stored value
' equals dd, both handlers show an order form instead and stop advancing.
Imports Microsoft
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the counter one step per click: the stored value picks the branch, the branch writes
    ''' its successor, then mouse replaces this form on screen.
    ''' </summary>
    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        ' Created on every click, even when the dd branch runs or no branch matches and it is
        ' never shown.
        Dim mouse As mouse = New mouse
        Dim reg, spl As Microsoft.Win32.RegistryKey
        Dim order As New order
        ' Opening Software with writable True lets CreateSubKey and SetValue below write under it;
        ' writing under LocalMachine normally needs administrator rights.
        reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists, so the stored counter carries over between
        ' runs instead of starting again.
        spl = reg.CreateSubKey("geb1")
        spl.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value has never been written; time is Object, so each
        ' comparison below uses late-bound equality against a Form1 member.
        Dim time As Object = spl.GetValue("timesrun")
        ' The chain is tested top to bottom and the first match wins. If the value matches no
        ' member, no branch runs: nothing is written, no form opens and this form stays visible.
        ' Worked case: a stored value equal to a1 becomes a after one click and b after the next,
        ' and 30 clicks carry it from a1 to dd.
        If time = a1 Then
            spl.SetValue("timesrun", a)
            mouse.Show()
            Me.Hide()
        ElseIf time = a Then
            spl.SetValue("timesrun", b)
            mouse.Show()
            Me.Hide()
        ElseIf time = b Then
            spl.SetValue("timesrun", c)
            mouse.Show()
            Me.Hide()
        ElseIf time = c Then
            spl.SetValue("timesrun", d)
            mouse.Show()
            Me.Hide()
        ElseIf time = d Then
            ' The chain skips single e and f and uses ee and ff, so the order runs d, ee, ff, g.
            spl.SetValue("timesrun", ee)
            mouse.Show()
            Me.Hide()
        ElseIf time = ee Then
            spl.SetValue("timesrun", ff)
            mouse.Show()
            Me.Hide()
        ElseIf time = ff Then
            spl.SetValue("timesrun", g)
            mouse.Show()
            Me.Hide()
        ElseIf time = g Then
            spl.SetValue("timesrun", h)
            mouse.Show()
            Me.Hide()
        ElseIf time = h Then
            spl.SetValue("timesrun", i)
            mouse.Show()
            Me.Hide()
        ElseIf time = i Then
            spl.SetValue("timesrun", j)
            mouse.Show()
            Me.Hide()
        ElseIf time = j Then
            spl.SetValue("timesrun", k)
            mouse.Show()
            Me.Hide()
        ElseIf time = k Then
            spl.SetValue("timesrun", l)
            mouse.Show()
            Me.Hide()
        ElseIf time = l Then
            spl.SetValue("timesrun", m)
            mouse.Show()
            Me.Hide()
        ElseIf time = m Then
            spl.SetValue("timesrun", n)
            mouse.Show()
            Me.Hide()
        ElseIf time = n Then
            spl.SetValue("timesrun", o)
            mouse.Show()
            Me.Hide()
        ElseIf time = o Then
            spl.SetValue("timesrun", p)
            mouse.Show()
            Me.Hide()
        ElseIf time = p Then
            spl.SetValue("timesrun", q)
            mouse.Show()
            Me.Hide()
        ElseIf time = q Then
            spl.SetValue("timesrun", r)
            mouse.Show()
            Me.Hide()
        ElseIf time = r Then
            spl.SetValue("timesrun", s)
            mouse.Show()
            Me.Hide()
        ElseIf time = s Then
            spl.SetValue("timesrun", t)
            mouse.Show()
            Me.Hide()
        ElseIf time = t Then
            spl.SetValue("timesrun", u)
            mouse.Show()
            Me.Hide()
        ElseIf time = u Then
            spl.SetValue("timesrun", v)
            mouse.Show()
            Me.Hide()
        ElseIf time = v Then
            spl.SetValue("timesrun", w)
            mouse.Show()
            Me.Hide()
        ElseIf time = w Then
            spl.SetValue("timesrun", x)
            mouse.Show()
            Me.Hide()
        ElseIf time = x Then
            spl.SetValue("timesrun", y)
            mouse.Show()
            Me.Hide()
        ElseIf time = y Then
            spl.SetValue("timesrun", z)
            mouse.Show()
            Me.Hide()
        ElseIf time = z Then
            ' After z the chain continues with the doubled names aa, bb, cc and dd.
            spl.SetValue("timesrun", aa)
            mouse.Show()
            Me.Hide()
        ElseIf time = aa Then
            spl.SetValue("timesrun", bb)
            mouse.Show()
            Me.Hide()
        ElseIf time = bb Then
            spl.SetValue("timesrun", cc)
            mouse.Show()
            Me.Hide()
        ElseIf time = cc Then
            spl.SetValue("timesrun", dd)
            mouse.Show()
            Me.Hide()
        ElseIf time = dd Then
            ' dd is the last step and no SetValue runs here, so the value stays dd and every later
            ' click on either button reaches this branch and opens order.
            order.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same counter steps as Button57_Click and reads and writes the same geb1 value,
    ''' but each advancing branch shows the language form. A click here after several on Button57
    ''' continues the count where those clicks left off.
    ''' </summary>
    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        Dim language As language = New language
        Dim reg, spl As Microsoft.Win32.RegistryKey
        Dim order As New order
        reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        spl = reg.CreateSubKey("geb1")
        spl.CreateSubKey("timesrun")
        ' The value is read fresh on each click, so the step taken depends on all earlier clicks
        ' of both buttons.
        Dim time As Object = spl.GetValue("timesrun")
        If time = a1 Then
            spl.SetValue("timesrun", a)
            language.Show()
            Me.Hide()
        ElseIf time = a Then
            spl.SetValue("timesrun", b)
            language.Show()
            Me.Hide()
        ElseIf time = b Then
            spl.SetValue("timesrun", c)
            language.Show()
            Me.Hide()
        ElseIf time = c Then
            spl.SetValue("timesrun", d)
            language.Show()
            Me.Hide()
        ElseIf time = d Then
            spl.SetValue("timesrun", ee)
            language.Show()
            Me.Hide()
        ElseIf time = ee Then
            spl.SetValue("timesrun", ff)
            language.Show()
            Me.Hide()
        ElseIf time = ff Then
            spl.SetValue("timesrun", g)
            language.Show()
            Me.Hide()
        ElseIf time = g Then
            spl.SetValue("timesrun", h)
            language.Show()
            Me.Hide()
        ElseIf time = h Then
            spl.SetValue("timesrun", i)
            language.Show()
            Me.Hide()
        ElseIf time = i Then
            spl.SetValue("timesrun", j)
            language.Show()
            Me.Hide()
        ElseIf time = j Then
            spl.SetValue("timesrun", k)
            language.Show()
            Me.Hide()
        ElseIf time = k Then
            spl.SetValue("timesrun", l)
            language.Show()
            Me.Hide()
        ElseIf time = l Then
            spl.SetValue("timesrun", m)
            language.Show()
            Me.Hide()
        ElseIf time = m Then
            spl.SetValue("timesrun", n)
            language.Show()
            Me.Hide()
        ElseIf time = n Then
            spl.SetValue("timesrun", o)
            language.Show()
            Me.Hide()
        ElseIf time = o Then
            spl.SetValue("timesrun", p)
            language.Show()
            Me.Hide()
        ElseIf time = p Then
            spl.SetValue("timesrun", q)
            language.Show()
            Me.Hide()
        ElseIf time = q Then
            spl.SetValue("timesrun", r)
            language.Show()
            Me.Hide()
        ElseIf time = r Then
            spl.SetValue("timesrun", s)
            language.Show()
            Me.Hide()
        ElseIf time = s Then
            spl.SetValue("timesrun", t)
            language.Show()
            Me.Hide()
        ElseIf time = t Then
            spl.SetValue("timesrun", u)
            language.Show()
            Me.Hide()
        ElseIf time = u Then
            spl.SetValue("timesrun", v)
            language.Show()
            Me.Hide()
        ElseIf time = v Then
            spl.SetValue("timesrun", w)
            language.Show()
            Me.Hide()
        ElseIf time = w Then
            spl.SetValue("timesrun", x)
            language.Show()
            Me.Hide()
        ElseIf time = x Then
            spl.SetValue("timesrun", y)
            language.Show()
            Me.Hide()
        ElseIf time = y Then
            spl.SetValue("timesrun", z)
            language.Show()
            Me.Hide()
        ElseIf time = z Then
            spl.SetValue("timesrun", aa)
            language.Show()
            Me.Hide()
        ElseIf time = aa Then
            spl.SetValue("timesrun", bb)
            language.Show()
            Me.Hide()
        ElseIf time = bb Then
            spl.SetValue("timesrun", cc)
            language.Show()
            Me.Hide()
        ElseIf time = cc Then
            spl.SetValue("timesrun", dd)
            language.Show()
            Me.Hide()
        ElseIf time = dd Then
            ' As in Button57_Click, this final branch leaves the value at dd, so the order form
            ' appears again on every later click.
            order.Show()
            Me.Hide()
        End If

    End Sub
End Class
