' Gates two buttons of Form1 behind a run counter kept in the registry under
' HKEY_LOCAL_MACHINE\Software\geb1. Each click reads the value named timesrun and matches it
' against a chain of Form1 members. It then writes the next member of the chain back, opens a new
' mine or spider form and hides Form1. Both handlers share the same value, so clicks on either
' button advance one common count. Once the value reaches dd, the chain stops advancing and an
' order form is shown instead.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chain is checked in the order a1, a, b, c, d, ee, ff, g through z, aa, bb, cc, dd, and
    ''' only the first branch whose member equals the stored value runs. If the members hold
    ''' distinct values, 30 clicks starting from a1 walk the value to dd, and every click after that
    ''' shows the order form and leaves the value unchanged.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' Both forms are built before the registry is read, so each click constructs a mine and an
        ' order form even though at most one of them is shown.
        Dim frm As New mine
        ' OpenSubKey returns Nothing when Software is missing, and opening it writable under
        ' HKEY_LOCAL_MACHINE can throw when the process lacks rights; neither case is caught, so
        ' the click ends in an exception before any form opens.
        Dim reg As RegistryKey
        Dim addr As New order

        'open the software key in the HKEY_LOCAL_MACHINE
        reg = Registry.LocalMachine.OpenSubKey("Software", True)
        'create a new sub-key in the software key named "geb1"
        Dim blah As RegistryKey = reg.CreateSubKey("geb1")
        'create a new sub-sub-key in the geb1 key named "timesrun"
        blah.CreateSubKey("timesrun")
        'retrieve the value named "timesrun" from the geb1 key
        Dim getit As Object = blah.GetValue("timesrun")

        'check to see if the returned value is blank (ie this program hasn't
        'been run before) or the value of the one before it or the value of
        'the one before that - get it?
        If getit = a1 Then
            ' The next member is written before the form is shown, so the count is already spent
            ' if Show throws.
            blah.SetValue("timesrun", a)
            frm.Show()
            ' Form1 is hidden rather than closed, so it stays loaded behind the new form.
            Me.Hide()
        ElseIf getit = a Then
            blah.SetValue("timesrun", b)
            frm.Show()
            Me.Hide()
        ElseIf getit = b Then
            blah.SetValue("timesrun", Me.c)
            frm.Show()
            Me.Hide()
        ElseIf getit = c Then
            blah.SetValue("timesrun", Me.d)
            frm.Show()
            Me.Hide()
        ElseIf getit = d Then
            blah.SetValue("timesrun", Me.ee)
            frm.Show()
            Me.Hide()
        ElseIf getit = ee Then
            blah.SetValue("timesrun", Me.ff)
            frm.Show()
            Me.Hide()
        ElseIf getit = ff Then
            blah.SetValue("timesrun", Me.g)
            frm.Show()
            Me.Hide()
        ElseIf getit = g Then
            blah.SetValue("timesrun", Me.h)
            frm.Show()
            Me.Hide()
        ElseIf getit = h Then
            blah.SetValue("timesrun", Me.i)
            frm.Show()
            Me.Hide()
        ElseIf getit = i Then
            blah.SetValue("timesrun", Me.j)
            frm.Show()
            Me.Hide()
        ElseIf getit = j Then
            blah.SetValue("timesrun", Me.k)
            frm.Show()
            Me.Hide()
        ElseIf getit = k Then
            blah.SetValue("timesrun", Me.l)
            frm.Show()
            Me.Hide()
        ElseIf getit = l Then
            blah.SetValue("timesrun", Me.m)
            frm.Show()
            Me.Hide()
        ElseIf getit = m Then
            blah.SetValue("timesrun", Me.n)
            frm.Show()
            Me.Hide()
        ElseIf getit = n Then
            blah.SetValue("timesrun", Me.o)
            frm.Show()
            Me.Hide()
        ElseIf getit = o Then
            blah.SetValue("timesrun", Me.p)
            frm.Show()
            Me.Hide()
        ElseIf getit = p Then
            blah.SetValue("timesrun", Me.q)
            frm.Show()
            Me.Hide()
        ElseIf getit = q Then
            blah.SetValue("timesrun", Me.r)
            frm.Show()
            Me.Hide()
        ElseIf getit = r Then
            blah.SetValue("timesrun", Me.s)
            frm.Show()
            Me.Hide()
        ElseIf getit = s Then
            blah.SetValue("timesrun", Me.t)
            frm.Show()
            Me.Hide()
        ElseIf getit = t Then
            blah.SetValue("timesrun", Me.u)
            frm.Show()
            Me.Hide()
        ElseIf getit = u Then
            blah.SetValue("timesrun", Me.v)
            frm.Show()
            Me.Hide()
        ElseIf getit = v Then
            blah.SetValue("timesrun", Me.w)
            frm.Show()
            Me.Hide()
        ElseIf getit = w Then
            blah.SetValue("timesrun", Me.x)
            frm.Show()
            Me.Hide()
        ElseIf getit = x Then
            blah.SetValue("timesrun", Me.y)
            frm.Show()
            Me.Hide()
        ElseIf getit = y Then
            blah.SetValue("timesrun", Me.z)
            frm.Show()
            Me.Hide()
        ElseIf getit = z Then
            blah.SetValue("timesrun", Me.aa)
            frm.Show()
            Me.Hide()
        ElseIf getit = aa Then
            blah.SetValue("timesrun", Me.bb)
            frm.Show()
            Me.Hide()
        ElseIf getit = bb Then
            blah.SetValue("timesrun", Me.cc)
            frm.Show()
            Me.Hide()
        ElseIf getit = cc Then
            blah.SetValue("timesrun", Me.dd)
            frm.Show()
            Me.Hide()
        ElseIf getit = Me.dd Then
            ' The dd branch shows the order form without writing a new value, so the counter stays
            ' at dd and every later click lands here again. A stored value matching no member
            ' falls through the If with no Else: nothing is written, no form opens and Form1 stays
            ' visible.
            addr.Show()
            Me.Hide()

        End If

    End Sub

    ''' <summary>
    ''' Same counter logic as Button8_Click, but the counted branches open a spider form. Since both
    ''' handlers share geb1\timesrun, runs started here use up the same count, and any change to the
    ''' chain must be made in both handlers to keep them in step.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'this is the one for spider

        Dim frm As New spider
        Dim reg As RegistryKey
        Dim addr As New order

        ' A missing Software key or denied write access stops this click with an exception, as in
        ' the mine handler.
        reg = Registry.LocalMachine.OpenSubKey("Software", True)

        Dim blah As RegistryKey = reg.CreateSubKey("geb1")
        blah.CreateSubKey("timesrun")

        ' GetValue returns Nothing when no value named timesrun exists on geb1; the subkey created
        ' above has the same name but is a key, not a value, so it is not what this reads.
        Dim getit As Object = blah.GetValue("timesrun")


        ' getit is an Object, so each comparison is resolved at run time against the member's
        ' type.
        If getit = a1 Then
            blah.SetValue("timesrun", a)
            frm.Show()
            Me.Hide()
        ElseIf getit = a Then
            blah.SetValue("timesrun", b)
            frm.Show()
            Me.Hide()
        ElseIf getit = b Then
            blah.SetValue("timesrun", Me.c)
            frm.Show()
            Me.Hide()
        ElseIf getit = c Then
            blah.SetValue("timesrun", Me.d)
            frm.Show()
            Me.Hide()
        ElseIf getit = d Then
            blah.SetValue("timesrun", Me.ee)
            frm.Show()
            Me.Hide()
        ElseIf getit = ee Then
            blah.SetValue("timesrun", Me.ff)
            frm.Show()
            Me.Hide()
        ElseIf getit = ff Then
            blah.SetValue("timesrun", Me.g)
            frm.Show()
            Me.Hide()
        ElseIf getit = g Then
            blah.SetValue("timesrun", Me.h)
            frm.Show()
            Me.Hide()
        ElseIf getit = h Then
            blah.SetValue("timesrun", Me.i)
            frm.Show()
            Me.Hide()
        ElseIf getit = i Then
            blah.SetValue("timesrun", Me.j)
            frm.Show()
            Me.Hide()
        ElseIf getit = j Then
            blah.SetValue("timesrun", Me.k)
            frm.Show()
            Me.Hide()
        ElseIf getit = k Then
            blah.SetValue("timesrun", Me.l)
            frm.Show()
            Me.Hide()
        ElseIf getit = l Then
            blah.SetValue("timesrun", Me.m)
            frm.Show()
            Me.Hide()
        ElseIf getit = m Then
            blah.SetValue("timesrun", Me.n)
            frm.Show()
            Me.Hide()
        ElseIf getit = n Then
            blah.SetValue("timesrun", Me.o)
            frm.Show()
            Me.Hide()
        ElseIf getit = o Then
            blah.SetValue("timesrun", Me.p)
            frm.Show()
            Me.Hide()
        ElseIf getit = p Then
            blah.SetValue("timesrun", Me.q)
            frm.Show()
            Me.Hide()
        ElseIf getit = q Then
            blah.SetValue("timesrun", Me.r)
            frm.Show()
            Me.Hide()
        ElseIf getit = r Then
            blah.SetValue("timesrun", Me.s)
            frm.Show()
            Me.Hide()
        ElseIf getit = s Then
            blah.SetValue("timesrun", Me.t)
            frm.Show()
            Me.Hide()
        ElseIf getit = t Then
            blah.SetValue("timesrun", Me.u)
            frm.Show()
            Me.Hide()
        ElseIf getit = u Then
            blah.SetValue("timesrun", Me.v)
            frm.Show()
            Me.Hide()
        ElseIf getit = v Then
            blah.SetValue("timesrun", Me.w)
            frm.Show()
            Me.Hide()
        ElseIf getit = w Then
            blah.SetValue("timesrun", Me.x)
            frm.Show()
            Me.Hide()
        ElseIf getit = x Then
            blah.SetValue("timesrun", Me.y)
            frm.Show()
            Me.Hide()
        ElseIf getit = y Then
            blah.SetValue("timesrun", Me.z)
            frm.Show()
            Me.Hide()
        ElseIf getit = z Then
            blah.SetValue("timesrun", Me.aa)
            frm.Show()
            Me.Hide()
        ElseIf getit = aa Then
            blah.SetValue("timesrun", Me.bb)
            frm.Show()
            Me.Hide()
        ElseIf getit = bb Then
            blah.SetValue("timesrun", Me.cc)
            frm.Show()
            Me.Hide()
        ElseIf getit = cc Then
            ' Last counted branch: after this write, the next click from either button reaches the
            ' dd case.
            blah.SetValue("timesrun", Me.dd)
            frm.Show()
            Me.Hide()
        ElseIf getit = Me.dd Then
            ' Reaching dd shows only the order form and hides Form1 without touching the stored
            ' value, the same as in the mine handler.
            addr.Show()
            Me.Hide()

        End If

    End Sub


End Class
