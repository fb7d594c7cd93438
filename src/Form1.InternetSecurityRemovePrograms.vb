' Two button handlers share one stored counter, the named value timesrun under
' HKEY_LOCAL_MACHINE\Software\geb1, to decide which window opens. Each click reads the stored
' value and matches it against a fixed chain of constants (a1, a, b, ... z, aa, bb, cc, dd). It
' then writes the next constant in the chain, shows a form and hides this one. Button76 opens an
' isec form and Button39 opens a rempro form, but because both advance the same value, clicks on
' either button move one shared sequence. Once the value reaches dd it stops advancing, and every
' later click on either button opens an order form instead.
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens isec while the stored counter is short of dd, and order once it has reached dd.
    ''' </summary>
    Private Sub Button76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button76.Click
        ' Both forms are created on every click even though at most one of them is shown.
        Dim coreconf As New isec
        Dim settings As Microsoft.Win32.RegistryKey
        Dim program As Microsoft.Win32.RegistryKey
        Dim list1 As New order
        ' The True argument asks for write access. Under HKEY_LOCAL_MACHINE that usually needs
        ' elevated rights, and without them OpenSubKey throws, so the handler stops before writing
        ' anything or showing any form.
        settings = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 when it already exists and creates it otherwise, so the first
        ' click on a fresh machine needs no prior setup.
        program = settings.CreateSubKey("geb1")
        program.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value has never been written. The Object comparisons
        ' below are late bound, so whether Nothing matches a1 or any other constant depends on
        ' those constants' types and values.
        Dim timesrun1 As Object = program.GetValue("timesrun")
        ' The branches are tested top to bottom and the first match wins, and each one writes the
        ' constant that follows its own, so a stored b becomes c. If the constants are distinct
        ' and the count starts at a1, thirty clicks open isec and the thirty-first opens order.
        If timesrun1 = a1 Then
            ' The new value is written before the form appears, so the click is counted even if
            ' that form is closed at once.
            program.SetValue("timesrun", a)
            coreconf.Show()
            ' Hide keeps this form alive rather than disposing of it, so it can be shown again
            ' later.
            Me.Hide()
        ElseIf timesrun1 = a Then
            program.SetValue("timesrun", b)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = b Then
            program.SetValue("timesrun", c)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = c Then
            program.SetValue("timesrun", d)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = d Then
            program.SetValue("timesrun", ee)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = ee Then
            program.SetValue("timesrun", ff)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = ff Then
            program.SetValue("timesrun", g)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = g Then
            program.SetValue("timesrun", h)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = h Then
            program.SetValue("timesrun", i)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = i Then
            program.SetValue("timesrun", j)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = j Then
            program.SetValue("timesrun", k)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = k Then
            program.SetValue("timesrun", l)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = l Then
            program.SetValue("timesrun", m)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = m Then
            program.SetValue("timesrun", n)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = n Then
            program.SetValue("timesrun", o)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = o Then
            program.SetValue("timesrun", p)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = p Then
            program.SetValue("timesrun", q)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = q Then
            program.SetValue("timesrun", r)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = r Then
            program.SetValue("timesrun", s)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = s Then
            program.SetValue("timesrun", t)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = t Then
            program.SetValue("timesrun", u)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = u Then
            program.SetValue("timesrun", v)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = v Then
            program.SetValue("timesrun", w)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = w Then
            program.SetValue("timesrun", x)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = x Then
            program.SetValue("timesrun", y)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = y Then
            program.SetValue("timesrun", z)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = z Then
            program.SetValue("timesrun", aa)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = aa Then
            program.SetValue("timesrun", bb)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = bb Then
            program.SetValue("timesrun", cc)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = cc Then
            program.SetValue("timesrun", dd)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = dd Then
            ' dd ends the chain, and no SetValue runs here, so the value stays at dd and every
            ' later click lands in this branch. A stored value that matches no constant at all
            ' falls past every branch: nothing is written and no form is shown.
            list1.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Walks the same geb1\timesrun chain as Button76_Click, so the two handlers advance one shared
    ''' count. The only difference is that rempro is the form shown before the chain ends.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        Dim coreconf As New rempro
        Dim settings As Microsoft.Win32.RegistryKey
        Dim program As Microsoft.Win32.RegistryKey
        Dim list1 As New order
        ' This handler likewise needs write access to HKEY_LOCAL_MACHINE\Software, and it throws
        ' before any form appears when that access is refused.
        settings = Registry.LocalMachine.OpenSubKey("Software", True)
        program = settings.CreateSubKey("geb1")
        program.CreateSubKey("timesrun")
        ' The value read here may have been advanced by Button76, so the first rempro click can
        ' already be deep in the chain.
        Dim timesrun1 As Object = program.GetValue("timesrun")
        ' This is the same ordered match as in Button76_Click: the first equal constant chooses
        ' the branch, and its successor is written back.
        If timesrun1 = a1 Then
            ' The write happens before Show, so the step is stored whatever the rempro form does
            ' next.
            program.SetValue("timesrun", a)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = a Then
            program.SetValue("timesrun", b)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = b Then
            program.SetValue("timesrun", c)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = c Then
            program.SetValue("timesrun", d)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = d Then
            program.SetValue("timesrun", ee)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = ee Then
            program.SetValue("timesrun", ff)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = ff Then
            program.SetValue("timesrun", g)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = g Then
            program.SetValue("timesrun", h)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = h Then
            program.SetValue("timesrun", i)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = i Then
            program.SetValue("timesrun", j)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = j Then
            program.SetValue("timesrun", k)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = k Then
            program.SetValue("timesrun", l)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = l Then
            program.SetValue("timesrun", m)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = m Then
            program.SetValue("timesrun", n)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = n Then
            program.SetValue("timesrun", o)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = o Then
            program.SetValue("timesrun", p)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = p Then
            program.SetValue("timesrun", q)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = q Then
            program.SetValue("timesrun", r)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = r Then
            program.SetValue("timesrun", s)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = s Then
            program.SetValue("timesrun", t)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = t Then
            program.SetValue("timesrun", u)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = u Then
            program.SetValue("timesrun", v)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = v Then
            program.SetValue("timesrun", w)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = w Then
            program.SetValue("timesrun", x)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = x Then
            program.SetValue("timesrun", y)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = y Then
            program.SetValue("timesrun", z)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = z Then
            program.SetValue("timesrun", aa)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = aa Then
            program.SetValue("timesrun", bb)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = bb Then
            program.SetValue("timesrun", cc)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = cc Then
            program.SetValue("timesrun", dd)
            coreconf.Show()
            Me.Hide()
        ElseIf timesrun1 = dd Then
            ' Reaching dd through either button makes both of them open order from then on,
            ' because neither branch writes the value again.
            list1.Show()
            Me.Hide()
        End If
    End Sub

End Class
