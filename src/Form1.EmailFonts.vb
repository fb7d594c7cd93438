' Implements a click-limited gate for two tool windows, using a counter stored in the registry
' under LocalMachine\Software\geb1. Each of the two button handlers reads the timesrun value,
' matches it against an ordered chain of constants (a1, a, b, … cc, dd), writes the next constant
' in the chain, then shows its own tool form and hides this form. When the stored value reaches
' dd, the handler opens the order form instead and stops advancing the value. Both handlers read
' and write the same value, so a click on either one uses up a step for both.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the email tool for as long as the shared counter has not reached dd, moving the
    ''' counter one step per click. Once the counter is at dd, it opens the order form instead. If
    ''' the stored value matches no constant in the chain, nothing is shown and nothing is written.
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        ' Both forms are created on every click, but at most one of them is shown, depending on
        ' which branch matches.
        Dim toolForm As New email
        Dim softwareKey, appKey As Microsoft.Win32.RegistryKey
        Dim orderForm As New order
        ' Opening Software for writing under LocalMachine usually needs elevated rights. The True
        ' argument is needed because the SetValue calls below write through the subkey derived
        ' from this key.
        softwareKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists, so the counter survives between runs and
        ' is not reset here.
        appKey = softwareKey.CreateSubKey("geb1")
        ' This creates or opens a subkey named timesrun. The counter itself is a value of the same
        ' name on appKey, not something stored inside this subkey.
        appKey.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value has never been written. The value is read only
        ' once, so every test below compares against the value as it stood when the button was
        ' clicked, not against anything written during this click.
        Dim timesRun As Object = appKey.GetValue("timesrun")

        ' a1 is the first state in the chain. Each branch has the same shape: match the current
        ' state, store its successor, show the tool form, then hide this form.
        If timesRun = a1 Then
            appKey.SetValue("timesrun", a)
            toolForm.Show()
            Me.Hide()
            ' Exit Sub limits each click to one step. Without it, control would fall through to
            ' the remaining tests, and a later constant equal to the old value would show the form
            ' again and overwrite the value just written.
            Exit Sub
        Else
        End If

        If timesRun = a Then
            appKey.SetValue("timesrun", b)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = b Then
            appKey.SetValue("timesrun", c)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = c Then
            appKey.SetValue("timesrun", d)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        ' After d, the chain goes through ee and ff before continuing with g. Any new state must
        ' be inserted by updating both the test and the SetValue of its neighbours.
        If timesRun = d Then
            appKey.SetValue("timesrun", ee)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = ee Then
            appKey.SetValue("timesrun", ff)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = ff Then
            appKey.SetValue("timesrun", g)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = g Then
            appKey.SetValue("timesrun", h)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = h Then
            appKey.SetValue("timesrun", i)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = i Then
            appKey.SetValue("timesrun", j)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = j Then
            appKey.SetValue("timesrun", k)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = k Then
            appKey.SetValue("timesrun", l)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = l Then
            appKey.SetValue("timesrun", m)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = m Then
            appKey.SetValue("timesrun", n)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = n Then
            appKey.SetValue("timesrun", o)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = o Then
            appKey.SetValue("timesrun", p)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = p Then
            appKey.SetValue("timesrun", q)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = q Then
            appKey.SetValue("timesrun", r)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = r Then
            appKey.SetValue("timesrun", s)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = s Then
            appKey.SetValue("timesrun", t)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = t Then
            appKey.SetValue("timesrun", u)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = u Then
            appKey.SetValue("timesrun", v)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = v Then
            appKey.SetValue("timesrun", w)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = w Then
            appKey.SetValue("timesrun", x)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = x Then
            appKey.SetValue("timesrun", y)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = y Then
            appKey.SetValue("timesrun", z)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        ' After z, the chain continues with the double-letter names aa, bb, cc and dd.
        If timesRun = z Then
            appKey.SetValue("timesrun", aa)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = aa Then
            appKey.SetValue("timesrun", bb)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = bb Then
            appKey.SetValue("timesrun", cc)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        ' This is the last branch that advances the counter. Counting from a1, it is the thirtieth
        ' branch that opens the tool form, so thirty clicks are allowed before the order form
        ' appears.
        If timesRun = cc Then
            appKey.SetValue("timesrun", dd)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        ' The dd branch writes nothing, so the value stays at dd, and every later click on either
        ' button shows the order form.
        If timesRun = dd Then
            orderForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as the email handler, but opens the font tool. Because it shares the same
    ''' geb1\timesrun value, a click here advances the same count that the email button checks, and
    ''' the reverse is also true.
    ''' </summary>
    Private Sub Button96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button96.Click
        ' Only the form type differs from the email handler. The registry key, the chain of
        ' constants and the order-form fallback are the same.
        Dim toolForm As New font
        Dim softwareKey, appKey As Microsoft.Win32.RegistryKey
        Dim orderForm As New order
        softwareKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        appKey = softwareKey.CreateSubKey("geb1")
        appKey.CreateSubKey("timesrun")
        ' If the tests are reordered, the first matching branch wins, so the order must follow the
        ' chain exactly as the email handler does.
        Dim timesRun As Object = appKey.GetValue("timesrun")

        ' Worked example: if the stored value is a1, this branch writes a, shows the font form and
        ' exits. The next click on either button then matches a, writes b, and so on.
        If timesRun = a1 Then
            appKey.SetValue("timesrun", a)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = a Then
            appKey.SetValue("timesrun", b)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = b Then
            appKey.SetValue("timesrun", c)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = c Then
            appKey.SetValue("timesrun", d)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = d Then
            appKey.SetValue("timesrun", ee)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = ee Then
            appKey.SetValue("timesrun", ff)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = ff Then
            appKey.SetValue("timesrun", g)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = g Then
            appKey.SetValue("timesrun", h)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = h Then
            appKey.SetValue("timesrun", i)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = i Then
            appKey.SetValue("timesrun", j)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = j Then
            appKey.SetValue("timesrun", k)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = k Then
            appKey.SetValue("timesrun", l)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = l Then
            appKey.SetValue("timesrun", m)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = m Then
            appKey.SetValue("timesrun", n)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = n Then
            appKey.SetValue("timesrun", o)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = o Then
            appKey.SetValue("timesrun", p)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = p Then
            appKey.SetValue("timesrun", q)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = q Then
            appKey.SetValue("timesrun", r)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = r Then
            appKey.SetValue("timesrun", s)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = s Then
            appKey.SetValue("timesrun", t)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = t Then
            appKey.SetValue("timesrun", u)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = u Then
            appKey.SetValue("timesrun", v)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = v Then
            appKey.SetValue("timesrun", w)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = w Then
            appKey.SetValue("timesrun", x)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = x Then
            appKey.SetValue("timesrun", y)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = y Then
            appKey.SetValue("timesrun", z)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = z Then
            appKey.SetValue("timesrun", aa)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = aa Then
            appKey.SetValue("timesrun", bb)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = bb Then
            appKey.SetValue("timesrun", cc)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        If timesRun = cc Then
            appKey.SetValue("timesrun", dd)
            toolForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If

        ' Reaching dd here has the same effect as in the email handler: the order form is shown,
        ' Form1 is hidden rather than closed, and the counter is left at dd.
        If timesRun = dd Then
            orderForm.Show()
            Me.Hide()
            Exit Sub
        Else
        End If
    End Sub

End Class
