' Two button handlers share one persisted counter, the "timesrun" value under
' HKEY_LOCAL_MACHINE\Software\geb1. On each click the handler reads the value and matches it
' against a fixed chain of fields (a1, a, b, ..., cc, dd). It then writes the next field in that
' chain back and swaps Form1 for another form: the password form for Button98, the homepage form
' for Button97. Once the stored value equals dd, neither handler writes anymore, and both open the
' order form instead. Because both handlers read and advance the same value, clicks on either
' button draw from one shared count.
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances the shared counter one step and opens a new password form. If the counter has
    ''' reached dd, it opens the order form instead and leaves the counter as it is. Example: a
    ''' stored value equal to c is overwritten with d, and the password form appears.
    ''' </summary>
    Private Sub Button98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button98.Click
        ' Both forms are built on every click before the registry is read, but only the one chosen
        ' by the matching branch is shown.
        Dim newws As password = New password
        Dim vm As RegistryKey
        Dim vvmm7 As RegistryKey
        Dim newws9 As order = New order
        ' Opening Software under LocalMachine with writable set to True needs write access to that
        ' hive. Without it the call throws, and the click ends before any form changes.
        vm = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the first
        ' click on a fresh machine still gets a usable key.
        vvmm7 = vm.CreateSubKey("geb1")
        vvmm7.CreateSubKey("timesrun")
        ' GetValue yields Nothing when the value is missing. The comparisons below are late-bound
        ' Object comparisons, so the outcome for a missing value depends on what the compared
        ' fields hold.
        Dim ggoGG As Object = vvmm7.GetValue("timesrun")
        ' Branches are tested top to bottom, and only the first match runs, so if two fields held
        ' the same value the earlier branch would win. If the stored value equals none of the
        ' fields, no form opens and the registry is left unchanged.
        If ggoGG = a1 Then
            ' The new count is written before the next form is shown, so the step is kept even if
            ' the user never returns to Form1.
            vvmm7.SetValue("timesrun", a)
            newws.Show()
            ' Form1 is hidden rather than closed, so it stays alive behind the password form.
            Me.Hide()
        ElseIf ggoGG = a Then
            vvmm7.SetValue("timesrun", b)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = b Then
            vvmm7.SetValue("timesrun", c)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = c Then
            vvmm7.SetValue("timesrun", d)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = d Then
            ' The chain runs from d to ee and from ee to ff, then resumes at g. Keep this order
            ' when adding or removing steps, since each branch's written value must be the next
            ' branch's test.
            vvmm7.SetValue("timesrun", ee)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = ee Then
            vvmm7.SetValue("timesrun", ff)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = ff Then
            vvmm7.SetValue("timesrun", g)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = g Then
            vvmm7.SetValue("timesrun", h)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = h Then
            vvmm7.SetValue("timesrun", i)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = i Then
            vvmm7.SetValue("timesrun", j)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = j Then
            vvmm7.SetValue("timesrun", k)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = k Then
            vvmm7.SetValue("timesrun", l)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = l Then
            vvmm7.SetValue("timesrun", m)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = m Then
            vvmm7.SetValue("timesrun", n)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = n Then
            vvmm7.SetValue("timesrun", o)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = o Then
            vvmm7.SetValue("timesrun", p)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = p Then
            vvmm7.SetValue("timesrun", q)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = q Then
            vvmm7.SetValue("timesrun", r)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = r Then
            vvmm7.SetValue("timesrun", s)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = s Then
            vvmm7.SetValue("timesrun", t)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = t Then
            vvmm7.SetValue("timesrun", u)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = u Then
            vvmm7.SetValue("timesrun", v)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = v Then
            vvmm7.SetValue("timesrun", w)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = w Then
            vvmm7.SetValue("timesrun", x)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = x Then
            vvmm7.SetValue("timesrun", y)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = y Then
            vvmm7.SetValue("timesrun", z)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = z Then
            ' After z the chain continues through aa, bb and cc before reaching dd.
            vvmm7.SetValue("timesrun", aa)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = aa Then
            vvmm7.SetValue("timesrun", bb)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = bb Then
            vvmm7.SetValue("timesrun", cc)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = cc Then
            ' This is the last advancing step. Counting from a1 there are thirty advancing
            ' branches, so with distinct field values a counter starting at a1 permits thirty
            ' navigations, across both buttons combined, before reaching dd.
            vvmm7.SetValue("timesrun", dd)
            newws.Show()
            Me.Hide()
        ElseIf ggoGG = dd Then
            ' At dd nothing is written, so the value stays at dd, and every later click on either
            ' button lands here and shows the order form.
            newws9.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button98_Click branch for branch, using the same key and chain and differing only in
    ''' showing the homepage form. Changing the chain in one handler without the other would make
    ''' the two buttons advance the shared value differently.
    ''' </summary>
    Private Sub Button97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button97.Click
        Dim homep As homepage = New homepage
        Dim vm As RegistryKey
        Dim vvmm7 As RegistryKey
        Dim newws9 As order = New order
        vm = Registry.LocalMachine.OpenSubKey("Software", True)
        vvmm7 = vm.CreateSubKey("geb1")
        vvmm7.CreateSubKey("timesrun")
        Dim ggoGG As Object = vvmm7.GetValue("timesrun")
        ' Example: a stored value equal to a1 becomes a and the homepage form opens; the next
        ' click on either button then starts from a.
        If ggoGG = a1 Then
            vvmm7.SetValue("timesrun", a)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = a Then
            vvmm7.SetValue("timesrun", b)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = b Then
            vvmm7.SetValue("timesrun", c)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = c Then
            vvmm7.SetValue("timesrun", d)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = d Then
            vvmm7.SetValue("timesrun", ee)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = ee Then
            vvmm7.SetValue("timesrun", ff)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = ff Then
            vvmm7.SetValue("timesrun", g)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = g Then
            vvmm7.SetValue("timesrun", h)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = h Then
            vvmm7.SetValue("timesrun", i)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = i Then
            vvmm7.SetValue("timesrun", j)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = j Then
            vvmm7.SetValue("timesrun", k)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = k Then
            vvmm7.SetValue("timesrun", l)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = l Then
            vvmm7.SetValue("timesrun", m)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = m Then
            vvmm7.SetValue("timesrun", n)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = n Then
            vvmm7.SetValue("timesrun", o)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = o Then
            vvmm7.SetValue("timesrun", p)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = p Then
            vvmm7.SetValue("timesrun", q)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = q Then
            vvmm7.SetValue("timesrun", r)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = r Then
            vvmm7.SetValue("timesrun", s)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = s Then
            vvmm7.SetValue("timesrun", t)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = t Then
            vvmm7.SetValue("timesrun", u)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = u Then
            vvmm7.SetValue("timesrun", v)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = v Then
            vvmm7.SetValue("timesrun", w)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = w Then
            vvmm7.SetValue("timesrun", x)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = x Then
            vvmm7.SetValue("timesrun", y)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = y Then
            vvmm7.SetValue("timesrun", z)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = z Then
            vvmm7.SetValue("timesrun", aa)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = aa Then
            vvmm7.SetValue("timesrun", bb)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = bb Then
            vvmm7.SetValue("timesrun", cc)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = cc Then
            vvmm7.SetValue("timesrun", dd)
            homep.Show()
            Me.Hide()
        ElseIf ggoGG = dd Then
            ' As in the password handler, reaching dd shows the order form without touching the
            ' stored value.
            newws9.Show()
            Me.Hide()
        End If
    End Sub

End Class
