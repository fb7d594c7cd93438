' Both button handlers keep a shared step value in the "timesrun" value of the registry key
' HKLM\Software\geb1 and move it one step along a fixed chain of form fields on every click. While
' the stored value matches a field before the last one, the handler writes the next field in the
' chain, opens its own form (music or sound) and hides this form. Once the stored value equals dd,
' the handler opens the order form instead and stops advancing. The two handlers read and write
' the same registry value, so clicks on either button move the same chain.
Imports System
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Resources
Imports System.Media
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Security.Cryptography


Partial Public Class Form1

    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Opens a new music form, or the order form once the shared chain has reached its end. Every
    ''' click reopens the registry keys and reads the stored value afresh, so no count is kept in
    ''' memory between clicks.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click

        ' Both forms are built before the check, but only one of them is shown on any click.
        Dim f As music = New music
        Dim ab, ac As RegistryKey
        Dim ad As order = New order

        ' Opening HKLM\Software as writable is needed so that CreateSubKey and SetValue below can
        ' write. Writing under HKLM can need raised rights on Windows.
        ab = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the first
        ' click and later clicks both get a usable key.
        ac = ab.CreateSubKey("geb1")
        ac.CreateSubKey("timesrun")
        ' The value comes back as Object, and the ElseIf tests below compare it late-bound against
        ' the form's fields.
        Dim ae As Object = ac.GetValue("timesrun")
        ' The branches are tested from top to bottom and only the first match runs. Each matching
        ' branch writes the field from the next branch, so the stored value moves one step per
        ' click: a1 to a, then a to b, and so on. The order is a1, a, b, c, d, ee, ff, g through
        ' z, aa, bb, cc, dd. Counting the advancing branches gives 30. If those fields hold
        ' distinct values, the 31st click that starts from a1 reaches the dd branch. A value that
        ' matches no branch writes nothing and shows no form.
        If ae = a1 Then
            ' The next step is written before the form is shown, so the advance is saved even if
            ' the new form is closed right away.
            ac.SetValue("timesrun", Me.a)
            f.Show()
            ' Me.Hide only hides this form and keeps it alive, so it can be shown again later.
            Me.Hide()

        ElseIf ae = Me.a Then
            ac.SetValue("timesrun", Me.b)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.b Then
            ac.SetValue("timesrun", Me.c)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.c Then
            ac.SetValue("timesrun", Me.d)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.d Then
            ac.SetValue("timesrun", Me.ee)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.ee Then
            ac.SetValue("timesrun", Me.ff)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.ff Then
            ac.SetValue("timesrun", Me.g)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.g Then
            ac.SetValue("timesrun", Me.h)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.h Then
            ac.SetValue("timesrun", Me.i)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.i Then
            ac.SetValue("timesrun", Me.j)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.j Then
            ac.SetValue("timesrun", Me.k)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.k Then
            ac.SetValue("timesrun", Me.l)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.l Then
            ac.SetValue("timesrun", Me.m)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.m Then
            ac.SetValue("timesrun", Me.n)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.n Then
            ac.SetValue("timesrun", Me.o)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.o Then
            ac.SetValue("timesrun", Me.p)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.p Then
            ac.SetValue("timesrun", Me.q)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.q Then
            ac.SetValue("timesrun", Me.r)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.r Then
            ac.SetValue("timesrun", Me.s)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.s Then
            ac.SetValue("timesrun", Me.t)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.t Then
            ac.SetValue("timesrun", Me.u)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.u Then
            ac.SetValue("timesrun", Me.v)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.v Then
            ac.SetValue("timesrun", Me.w)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.w Then
            ac.SetValue("timesrun", Me.x)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.x Then
            ac.SetValue("timesrun", Me.y)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.y Then
            ac.SetValue("timesrun", Me.z)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.z Then
            ac.SetValue("timesrun", Me.aa)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.aa Then
            ac.SetValue("timesrun", Me.bb)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.bb Then
            ac.SetValue("timesrun", Me.cc)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.cc Then
            ac.SetValue("timesrun", Me.dd)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.dd Then
            ' At the last step the stored value is left at dd, so every later click lands here
            ' again and shows the order form.
            ad.Show()
            Me.Hide()

        End If


    End Sub

    ''' <summary>
    ''' Works the same way as Button38_Click but shows a sound form. It reads and writes the same
    ''' geb1 "timesrun" value, so a step taken here also counts toward the music button's chain.
    ''' </summary>
    Private Sub Button80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button80.Click

        ' The sound form is created on every click, even when the chain has ended and only the
        ' order form is shown.
        Dim f As sound = New sound
        Dim ab, ac As RegistryKey
        Dim ad As order = New order

        ab = Registry.LocalMachine.OpenSubKey("Software", True)
        ac = ab.CreateSubKey("geb1")
        ac.CreateSubKey("timesrun")
        ' The value is read fresh each time, so a step written by Button38_Click is seen here.
        Dim ae As Object = ac.GetValue("timesrun")
        ' The chain and its order are the same as in Button38_Click. Changing one handler's order
        ' without the other would leave the two buttons moving the shared value in different ways.
        If ae = a1 Then
            ac.SetValue("timesrun", Me.a)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.a Then
            ac.SetValue("timesrun", Me.b)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.b Then
            ac.SetValue("timesrun", Me.c)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.c Then
            ac.SetValue("timesrun", Me.d)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.d Then
            ac.SetValue("timesrun", Me.ee)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.ee Then
            ac.SetValue("timesrun", Me.ff)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.ff Then
            ac.SetValue("timesrun", Me.g)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.g Then
            ac.SetValue("timesrun", Me.h)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.h Then
            ac.SetValue("timesrun", Me.i)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.i Then
            ac.SetValue("timesrun", Me.j)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.j Then
            ac.SetValue("timesrun", Me.k)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.k Then
            ac.SetValue("timesrun", Me.l)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.l Then
            ac.SetValue("timesrun", Me.m)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.m Then
            ac.SetValue("timesrun", Me.n)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.n Then
            ac.SetValue("timesrun", Me.o)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.o Then
            ac.SetValue("timesrun", Me.p)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.p Then
            ac.SetValue("timesrun", Me.q)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.q Then
            ac.SetValue("timesrun", Me.r)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.r Then
            ac.SetValue("timesrun", Me.s)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.s Then
            ac.SetValue("timesrun", Me.t)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.t Then
            ac.SetValue("timesrun", Me.u)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.u Then
            ac.SetValue("timesrun", Me.v)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.v Then
            ac.SetValue("timesrun", Me.w)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.w Then
            ac.SetValue("timesrun", Me.x)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.x Then
            ac.SetValue("timesrun", Me.y)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.y Then
            ac.SetValue("timesrun", Me.z)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.z Then
            ac.SetValue("timesrun", Me.aa)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.aa Then
            ac.SetValue("timesrun", Me.bb)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.bb Then
            ac.SetValue("timesrun", Me.cc)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.cc Then
            ac.SetValue("timesrun", Me.dd)
            f.Show()
            Me.Hide()

        ElseIf ae = Me.dd Then
            ' Reaching dd from either button sends the user to the order form, and the stored
            ' value is not advanced past it.
            ad.Show()
            Me.Hide()

        End If


    End Sub

End Class
