' Each of the two button handlers reads the value "timesrun" under HKLM\Software\geb1 and compares
' it with a fixed chain of comparands. On a match it writes the next comparand in the chain, shows
' a feature form and hides this form. Button5 opens volume and Button4 opens screensave, but both
' use the same registry value, so clicks on either button advance one shared chain. When the value
' equals dd it is no longer advanced and the order form is shown instead.
Imports microsoft.win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Created on every click, even when the dd branch shows the order form instead, in which
        ' case this instance is never shown.
        Dim featureForm As New volume

        Dim softwareKey, appKey As Microsoft.Win32.RegistryKey
        ' Also created on every click, though it is shown only from the final dd branch.
        Dim orderForm As New order
        ' Opening with writable True is needed because SetValue writes under this key. Opening
        ' HKLM\Software for writing usually requires elevated rights, and without them this call
        ' throws before any branch is reached.
        softwareKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the first
        ' click and later clicks both get a usable key.
        appKey = softwareKey.CreateSubKey("geb1")
        ' This creates a subkey named timesrun. The counter itself is read and written as a value
        ' of the same name directly on appKey, so this subkey does not hold it.
        appKey.CreateSubKey("timesrun")


        ' GetValue returns Nothing when the value has not been written yet. The result is kept as
        ' Object, so each comparison below is decided at run time against whatever type the
        ' comparands have.
        Dim timesRun As Object = appKey.GetValue("timesrun")
        ' The ElseIf chain stops at the first match, so at most one SetValue runs per click. If
        ' the stored value matches no comparand, nothing is written and this form stays visible.
        If timesRun = a1 Then
            ' Each branch writes the comparand that the following branch tests for. The order runs
            ' a1, a, b, c, d, ee, ff, g through z, aa, bb, cc, dd. From a1 this gives 30 advancing
            ' clicks before the dd branch is reached.
            appKey.SetValue("timesrun", a)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = a Then
            appKey.SetValue("timesrun", b)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = b Then
            appKey.SetValue("timesrun", c)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = c Then
            appKey.SetValue("timesrun", d)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = d Then
            ' The chain skips the one-letter e and f and uses ee and ff instead, so any change to
            ' the order must keep these two-letter names in place.
            appKey.SetValue("timesrun", ee)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = ee Then
            appKey.SetValue("timesrun", ff)

            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = ff Then
            appKey.SetValue("timesrun", g)

            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = g Then
            appKey.SetValue("timesrun", h)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = h Then
            appKey.SetValue("timesrun", i)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = i Then
            appKey.SetValue("timesrun", j)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = j Then
            appKey.SetValue("timesrun", k)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = k Then
            appKey.SetValue("timesrun", l)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = l Then
            appKey.SetValue("timesrun", m)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = m Then
            appKey.SetValue("timesrun", n)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = n Then
            appKey.SetValue("timesrun", o)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = o Then
            appKey.SetValue("timesrun", p)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = p Then
            appKey.SetValue("timesrun", q)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = q Then
            appKey.SetValue("timesrun", r)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = r Then
            appKey.SetValue("timesrun", s)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = s Then
            appKey.SetValue("timesrun", t)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = t Then
            appKey.SetValue("timesrun", u)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = u Then
            appKey.SetValue("timesrun", v)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = v Then
            appKey.SetValue("timesrun", w)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = w Then
            appKey.SetValue("timesrun", x)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = x Then
            appKey.SetValue("timesrun", y)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = y Then
            appKey.SetValue("timesrun", z)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = z Then
            ' After z the chain continues with the doubled names aa, bb, cc, and it ends at dd.
            appKey.SetValue("timesrun", aa)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = aa Then
            appKey.SetValue("timesrun", bb)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = bb Then
            appKey.SetValue("timesrun", cc)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = cc Then
            ' This is the last write. Once dd is stored, every later click lands in the branch
            ' below, because nothing ever moves the value past dd.
            appKey.SetValue("timesrun", dd)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = dd Then
            ' This branch has no SetValue, so the value stays at dd and the order form appears on
            ' every later click from either button.
            orderForm.Show()
            Me.Hide()

        End If


    End Sub

    ''' <summary>
    ''' This handler has the same shape as Button5_Click but shows screensave. It reads and writes
    ''' the same geb1 timesrun value, so a click here also uses up a step of the chain that Button5
    ''' advances.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Created before the registry check, so this instance exists even on clicks that show the
        ' order form.
        Dim featureForm As New screensave
        Dim softwareKey, appKey As Microsoft.Win32.RegistryKey
        Dim orderForm As New order
        ' This needs the same write access to HKLM\Software as in Button5_Click. If the open
        ' fails, neither form is shown and the counter does not change.
        softwareKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        appKey = softwareKey.CreateSubKey("geb1")
        appKey.CreateSubKey("timesrun")


        ' The value may be Nothing on a first run, or may have been left by either handler. Its
        ' current position in the chain decides which branch runs.
        Dim timesRun As Object = appKey.GetValue("timesrun")
        ' The comparisons follow the same order and transitions as in Button5_Click. Keeping the
        ' two chains identical keeps the shared counter consistent, whichever button is clicked.
        If timesRun = a1 Then
            appKey.SetValue("timesrun", a)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = a Then
            appKey.SetValue("timesrun", b)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = b Then
            appKey.SetValue("timesrun", c)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = c Then
            appKey.SetValue("timesrun", d)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = d Then
            appKey.SetValue("timesrun", ee)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = ee Then
            appKey.SetValue("timesrun", ff)

            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = ff Then
            appKey.SetValue("timesrun", g)

            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = g Then
            appKey.SetValue("timesrun", h)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = h Then
            appKey.SetValue("timesrun", i)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = i Then
            appKey.SetValue("timesrun", j)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = j Then
            appKey.SetValue("timesrun", k)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = k Then
            appKey.SetValue("timesrun", l)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = l Then
            appKey.SetValue("timesrun", m)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = m Then
            appKey.SetValue("timesrun", n)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = n Then
            appKey.SetValue("timesrun", o)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = o Then
            appKey.SetValue("timesrun", p)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = p Then
            appKey.SetValue("timesrun", q)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = q Then
            appKey.SetValue("timesrun", r)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = r Then
            appKey.SetValue("timesrun", s)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = s Then
            appKey.SetValue("timesrun", t)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = t Then
            appKey.SetValue("timesrun", u)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = u Then
            appKey.SetValue("timesrun", v)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = v Then
            appKey.SetValue("timesrun", w)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = w Then
            appKey.SetValue("timesrun", x)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = x Then
            appKey.SetValue("timesrun", y)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = y Then
            appKey.SetValue("timesrun", z)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = z Then
            ' From z the value moves on to aa, just as it does in the other handler.
            appKey.SetValue("timesrun", aa)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = aa Then
            appKey.SetValue("timesrun", bb)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = bb Then
            appKey.SetValue("timesrun", cc)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = cc Then
            ' After this write, the next click on either button falls into the dd branch.
            appKey.SetValue("timesrun", dd)
            featureForm.Show()
            Me.Hide()

        ElseIf timesRun = dd Then
            ' Here too the value is not rewritten, so the order form keeps appearing on every
            ' click once dd has been reached.
            orderForm.Show()
            Me.Hide()

        End If


    End Sub

End Class
