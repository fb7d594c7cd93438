' Counts button clicks in a registry value and uses that count to choose the next form. Each click
' reads "timesrun" under HKLM\Software\geb1 and finds which of the members a1 through dd it
' equals. It then writes the next member back and swaps Form1 for another form. Both handlers walk
' the same chain over the same stored value, so clicks on either button advance one shared count.
' Once the value equals dd, neither handler writes again, and both show the order form instead.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'run numbers


    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click

        ' Advances the shared count one step and opens the name form. The name and order forms are
        ' both created up front, but only one of them is shown, depending on the stored value.
        Dim name As name = New name
        Dim geb1 As RegistryKey
        Dim runKey As RegistryKey

        Dim order As order = New order

        ' Opening Software with writable set to True lets the SetValue calls below work, and
        ' writing under HKLM needs write permission on that hive. CreateSubKey opens geb1 if it
        ' already exists, so the count carries over between runs and is shared by every user of
        ' the machine.
        geb1 = Registry.LocalMachine.OpenSubKey("Software", True)
        runKey = geb1.CreateSubKey("geb1")
        Dim sk1 As RegistryKey = runKey.CreateSubKey("timesrun")

        ' GetValue returns the stored value as Object. If it equals none of the members a1 through
        ' dd, no branch runs: nothing is written, no form opens and Form1 stays on screen.
        Dim regread As Object = runKey.GetValue("timesrun")



        ' The branches walk the members in this order: a1, a, b, c, d, ee, ff, g through z, aa,
        ' bb, cc, dd. Each branch writes the member that follows its own. For example, a stored
        ' value equal to Me.c becomes Me.d, and the next click turns it into Me.ee. If two members
        ' held equal values, the earlier branch would always win, so the later one could never be
        ' reached.
        If regread = Me.a1 Then

            ' The count is written before the next form is shown, so the step is already used up
            ' even if that form is closed at once.
            runKey.SetValue("timesrun", Me.a)
            name.Show()
            Me.Hide()

        ElseIf regread = Me.a Then
            runKey.SetValue("timesrun", Me.b)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.b Then
            runKey.SetValue("timesrun", Me.c)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.c Then
            runKey.SetValue("timesrun", Me.d)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.d Then
            runKey.SetValue("timesrun", Me.ee)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.ee Then
            runKey.SetValue("timesrun", Me.ff)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.ff Then
            runKey.SetValue("timesrun", Me.g)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.g Then
            runKey.SetValue("timesrun", Me.h)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.h Then
            runKey.SetValue("timesrun", Me.i)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.i Then
            runKey.SetValue("timesrun", Me.j)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.j Then
            runKey.SetValue("timesrun", Me.k)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.k Then
            runKey.SetValue("timesrun", Me.l)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.l Then
            runKey.SetValue("timesrun", Me.m)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.m Then
            runKey.SetValue("timesrun", Me.n)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.n Then
            runKey.SetValue("timesrun", Me.o)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.o Then
            runKey.SetValue("timesrun", Me.p)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.p Then
            runKey.SetValue("timesrun", Me.q)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.q Then
            runKey.SetValue("timesrun", Me.r)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.r Then
            runKey.SetValue("timesrun", Me.s)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.s Then
            runKey.SetValue("timesrun", Me.t)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.t Then
            runKey.SetValue("timesrun", Me.u)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.u Then
            runKey.SetValue("timesrun", Me.v)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.v Then
            runKey.SetValue("timesrun", Me.w)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.w Then
            runKey.SetValue("timesrun", Me.x)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.x Then
            runKey.SetValue("timesrun", Me.y)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.y Then
            runKey.SetValue("timesrun", Me.z)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.z Then
            runKey.SetValue("timesrun", Me.aa)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.aa Then
            runKey.SetValue("timesrun", Me.bb)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.bb Then
            runKey.SetValue("timesrun", Me.cc)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.cc Then
            runKey.SetValue("timesrun", Me.dd)
            name.Show()
            Me.Hide()
        ElseIf regread = Me.dd Then
            ' dd has no successor, so the value stays at dd and every later click lands here.
            ' Starting from a1, the first 30 clicks go through the writing branches, and the 31st
            ' shows the order form.
            order.Show()
            Me.Hide()
        End If


    End Sub


    ''' <summary>
    ''' Runs the same counter as Button37, with the same chain and the same registry value, but
    ''' opens the history form instead of the name form. Any change to the member order must be made
    ''' in both handlers, or a click on one button could move the count to a value the other no
    ''' longer recognises.
    ''' </summary>
    Private Sub Button79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button79.Click
        Dim history As history = New history
        Dim geb1 As RegistryKey
        Dim runKey As RegistryKey

        Dim order As order = New order

        ' Uses the same key path and value name as Button37, which is why the two buttons share
        ' one count rather than keeping two.
        geb1 = Registry.LocalMachine.OpenSubKey("Software", True)
        runKey = geb1.CreateSubKey("geb1")
        Dim sk1 As RegistryKey = runKey.CreateSubKey("timesrun")

        Dim regread As Object = runKey.GetValue("timesrun")


        ' The first matching branch both advances the value and switches forms. An unmatched value
        ' leaves Form1 visible with nothing changed.
        If regread = Me.a1 Then

            ' Writing Me.a here means the next click on either button matches the second branch.
            ' Each click therefore moves exactly one step along the chain, whichever button is
            ' used.
            runKey.SetValue("timesrun", Me.a)
            history.Show()
            Me.Hide()

        ElseIf regread = Me.a Then
            runKey.SetValue("timesrun", Me.b)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.b Then
            runKey.SetValue("timesrun", Me.c)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.c Then
            runKey.SetValue("timesrun", Me.d)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.d Then
            runKey.SetValue("timesrun", Me.ee)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.ee Then
            runKey.SetValue("timesrun", Me.ff)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.ff Then
            runKey.SetValue("timesrun", Me.g)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.g Then
            runKey.SetValue("timesrun", Me.h)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.h Then
            runKey.SetValue("timesrun", Me.i)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.i Then
            runKey.SetValue("timesrun", Me.j)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.j Then
            runKey.SetValue("timesrun", Me.k)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.k Then
            runKey.SetValue("timesrun", Me.l)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.l Then
            runKey.SetValue("timesrun", Me.m)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.m Then
            runKey.SetValue("timesrun", Me.n)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.n Then
            runKey.SetValue("timesrun", Me.o)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.o Then
            runKey.SetValue("timesrun", Me.p)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.p Then
            runKey.SetValue("timesrun", Me.q)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.q Then
            runKey.SetValue("timesrun", Me.r)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.r Then
            runKey.SetValue("timesrun", Me.s)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.s Then
            runKey.SetValue("timesrun", Me.t)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.t Then
            runKey.SetValue("timesrun", Me.u)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.u Then
            runKey.SetValue("timesrun", Me.v)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.v Then
            runKey.SetValue("timesrun", Me.w)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.w Then
            runKey.SetValue("timesrun", Me.x)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.x Then
            runKey.SetValue("timesrun", Me.y)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.y Then
            runKey.SetValue("timesrun", Me.z)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.z Then
            runKey.SetValue("timesrun", Me.aa)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.aa Then
            runKey.SetValue("timesrun", Me.bb)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.bb Then
            runKey.SetValue("timesrun", Me.cc)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.cc Then
            runKey.SetValue("timesrun", Me.dd)
            history.Show()
            Me.Hide()
        ElseIf regread = Me.dd Then
            ' Reached once the shared count has run through all 30 writing steps. Because nothing
            ' is written here, the value stays at dd and every later click on either button opens
            ' the order form again.
            order.Show()
            Me.Hide()
        End If
    End Sub
End Class
