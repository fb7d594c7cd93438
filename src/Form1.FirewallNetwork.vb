' Each button click reads a run counter stored as the "timesrun" value under Software\geb1 in the
' local-machine registry. It moves that counter one step along a fixed chain of values, then shows
' a second window and hides this one. Button58 leads to firewall and Button43 leads to network,
' but both handlers read and write the same value, so clicks on either button advance one shared
' counter. When the counter has reached the last step of the chain, both buttons show order
' instead and stop writing. The two handlers hold identical chains, so any change to the step
' order has to be made in both.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Starting from a1, thirty clicks counted across both buttons advance the stored value to dd;
    ''' every click after that shows order instead of firewall.
    ''' </summary>
    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        ' firewall and order are both created on every click, although only one of them is shown
        ' on any path through the chain.
        Dim firewall As New firewall
        Dim rk As RegistryKey
        Dim rk2 As RegistryKey
        Dim order As New order
        ' Opening Software with write access under LocalMachine needs rights to that hive; without
        ' them the open raises an exception before any value is read or written.
        rk = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the first
        ' click on a fresh machine still reaches the read below.
        rk2 = rk.CreateSubKey("geb1")
        rk2.CreateSubKey("timesrun")
        Dim objex As Object
        ' GetValue returns Nothing when the value has never been written; the chain below then
        ' acts only if Nothing compares equal to one of its entries.
        objex = rk2.GetValue("timesrun")
        ' Because objex is typed Object, each = is a late-bound comparison, and the branches are
        ' tested top to bottom, so the first match wins. For example, a stored value equal to c
        ' matches the fourth branch and d is written back; the next click then matches the fifth
        ' branch and writes ee.
        If objex = a1 Then
            rk2.SetValue("timesrun", a)
            firewall.Show()
            Me.Hide()
        ElseIf objex = a Then
            rk2.SetValue("timesrun", b)
            firewall.Show()
            Me.Hide()
        ElseIf objex = b Then
            rk2.SetValue("timesrun", c)
            firewall.Show()
            Me.Hide()
        ElseIf objex = c Then
            rk2.SetValue("timesrun", d)
            firewall.Show()
            Me.Hide()
        ElseIf objex = d Then
            ' After d the chain continues with ee and ff rather than e and f, so an inserted or
            ' reordered step must use these members exactly as they stand.
            rk2.SetValue("timesrun", ee)
            firewall.Show()
            Me.Hide()
        ElseIf objex = ee Then
            rk2.SetValue("timesrun", ff)
            firewall.Show()
            Me.Hide()
        ElseIf objex = ff Then
            rk2.SetValue("timesrun", g)
            firewall.Show()
            Me.Hide()
        ElseIf objex = g Then
            rk2.SetValue("timesrun", h)
            firewall.Show()
            Me.Hide()
        ElseIf objex = h Then
            rk2.SetValue("timesrun", i)
            firewall.Show()
            Me.Hide()
        ElseIf objex = i Then
            rk2.SetValue("timesrun", j)
            firewall.Show()
            Me.Hide()
        ElseIf objex = j Then
            rk2.SetValue("timesrun", k)
            firewall.Show()
            Me.Hide()
        ElseIf objex = k Then
            rk2.SetValue("timesrun", l)
            firewall.Show()
            Me.Hide()
        ElseIf objex = l Then
            rk2.SetValue("timesrun", m)
            firewall.Show()
            Me.Hide()
        ElseIf objex = m Then
            rk2.SetValue("timesrun", n)
            firewall.Show()
            Me.Hide()
        ElseIf objex = n Then
            rk2.SetValue("timesrun", o)
            firewall.Show()
            Me.Hide()
        ElseIf objex = o Then
            rk2.SetValue("timesrun", p)
            firewall.Show()
            Me.Hide()
        ElseIf objex = p Then
            rk2.SetValue("timesrun", q)
            firewall.Show()
            Me.Hide()
        ElseIf objex = q Then
            rk2.SetValue("timesrun", r)
            firewall.Show()
            Me.Hide()
        ElseIf objex = r Then
            rk2.SetValue("timesrun", s)
            firewall.Show()
            Me.Hide()
        ElseIf objex = s Then
            rk2.SetValue("timesrun", t)
            firewall.Show()
            Me.Hide()
        ElseIf objex = t Then
            rk2.SetValue("timesrun", u)
            firewall.Show()
            Me.Hide()
        ElseIf objex = u Then
            rk2.SetValue("timesrun", v)
            firewall.Show()
            Me.Hide()

        ElseIf objex = v Then
            rk2.SetValue("timesrun", w)
            firewall.Show()
            Me.Hide()
        ElseIf objex = w Then
            rk2.SetValue("timesrun", x)
            firewall.Show()
            Me.Hide()
        ElseIf objex = x Then
            rk2.SetValue("timesrun", y)
            firewall.Show()
            Me.Hide()
        ElseIf objex = y Then
            rk2.SetValue("timesrun", z)
            firewall.Show()
            Me.Hide()
        ElseIf objex = z Then
            rk2.SetValue("timesrun", aa)
            firewall.Show()
            Me.Hide()

        ElseIf objex = aa Then
            rk2.SetValue("timesrun", bb)
            firewall.Show()
            Me.Hide()
        ElseIf objex = bb Then
            rk2.SetValue("timesrun", cc)
            firewall.Show()
            Me.Hide()
        ElseIf objex = cc Then
            rk2.SetValue("timesrun", dd)
            firewall.Show()
            Me.Hide()
        ElseIf objex = dd Then
            ' dd ends the chain and nothing is written here, so the stored value stays dd and
            ' every later click on either button keeps landing in this branch.
            order.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Does the same counter step as Button58 on the same registry value, differing only in showing
    ''' network; a click here advances the count that Button58 sees, and the reverse is also true.
    ''' </summary>
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Dim network As New network
        Dim rk As RegistryKey
        Dim rk2 As RegistryKey
        Dim order As New order
        rk = Registry.LocalMachine.OpenSubKey("Software", True)
        rk2 = rk.CreateSubKey("geb1")
        rk2.CreateSubKey("timesrun")
        Dim objex As Object
        ' Reads the value Button58 may have just written, so alternating between the buttons still
        ' walks one sequence: a click here on a1 writes a, and Button58's next click then writes
        ' b.
        objex = rk2.GetValue("timesrun")
        If objex = a1 Then
            rk2.SetValue("timesrun", a)
            network.Show()
            Me.Hide()
        ElseIf objex = a Then
            rk2.SetValue("timesrun", b)
            network.Show()
            Me.Hide()
        ElseIf objex = b Then
            rk2.SetValue("timesrun", c)
            network.Show()
            Me.Hide()
        ElseIf objex = c Then
            rk2.SetValue("timesrun", d)
            network.Show()
            Me.Hide()
        ElseIf objex = d Then
            rk2.SetValue("timesrun", ee)
            network.Show()
            Me.Hide()
        ElseIf objex = ee Then
            rk2.SetValue("timesrun", ff)
            network.Show()
            Me.Hide()
        ElseIf objex = ff Then
            rk2.SetValue("timesrun", g)
            network.Show()
            Me.Hide()
        ElseIf objex = g Then
            rk2.SetValue("timesrun", h)
            network.Show()
            Me.Hide()
        ElseIf objex = h Then
            rk2.SetValue("timesrun", i)
            network.Show()
            Me.Hide()
        ElseIf objex = i Then
            rk2.SetValue("timesrun", j)
            network.Show()
            Me.Hide()
        ElseIf objex = j Then
            rk2.SetValue("timesrun", k)
            network.Show()
            Me.Hide()
        ElseIf objex = k Then
            rk2.SetValue("timesrun", l)
            network.Show()
            Me.Hide()
        ElseIf objex = l Then
            rk2.SetValue("timesrun", m)
            network.Show()
            Me.Hide()
        ElseIf objex = m Then
            rk2.SetValue("timesrun", n)
            network.Show()
            Me.Hide()
        ElseIf objex = n Then
            rk2.SetValue("timesrun", o)
            network.Show()
            Me.Hide()
        ElseIf objex = o Then
            rk2.SetValue("timesrun", p)
            network.Show()
            Me.Hide()
        ElseIf objex = p Then
            rk2.SetValue("timesrun", q)
            network.Show()
            Me.Hide()
        ElseIf objex = q Then
            rk2.SetValue("timesrun", r)
            network.Show()
            Me.Hide()
        ElseIf objex = r Then
            rk2.SetValue("timesrun", s)
            network.Show()
            Me.Hide()
        ElseIf objex = s Then
            rk2.SetValue("timesrun", t)
            network.Show()
            Me.Hide()
        ElseIf objex = t Then
            rk2.SetValue("timesrun", u)
            network.Show()
            Me.Hide()
        ElseIf objex = u Then
            rk2.SetValue("timesrun", v)
            network.Show()
            Me.Hide()

        ElseIf objex = v Then
            rk2.SetValue("timesrun", w)
            network.Show()
            Me.Hide()
        ElseIf objex = w Then
            rk2.SetValue("timesrun", x)
            network.Show()
            Me.Hide()
        ElseIf objex = x Then
            rk2.SetValue("timesrun", y)
            network.Show()
            Me.Hide()
        ElseIf objex = y Then
            rk2.SetValue("timesrun", z)
            network.Show()
            Me.Hide()
        ElseIf objex = z Then
            rk2.SetValue("timesrun", aa)
            network.Show()
            Me.Hide()

        ElseIf objex = aa Then
            rk2.SetValue("timesrun", bb)
            network.Show()
            Me.Hide()
        ElseIf objex = bb Then
            rk2.SetValue("timesrun", cc)
            network.Show()
            Me.Hide()
        ElseIf objex = cc Then
            rk2.SetValue("timesrun", dd)
            network.Show()
            Me.Hide()
        ElseIf objex = dd Then
            ' This is the same terminal branch as in Button58. A value outside the chain falls
            ' through every test, which leaves the registry unchanged and keeps this form visible.
            order.Show()
            Me.Hide()
        End If
    End Sub
End Class
