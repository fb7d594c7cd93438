Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the movmak section and advances the shared counter by one step. Button75 reads and
    ''' writes the same registry value, so launches of either section count against one budget. Any
    ''' change to the chain here must be repeated there.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A new movmak form is built on every click, even when the count has run out. In that case
        ' it is never shown and goes out of scope when the handler ends.
        Dim caymak As New movmak
        ' key is HKLM\Software opened for writing. ixmeren is the geb1 key beneath it, which holds
        ' the counter as a value named timesrun.
        Dim key, ixmeren As Microsoft.Win32.RegistryKey
        ' The order form is also created on every click, but it is shown only in the final dd
        ' branch, once the stored value has reached the end of the chain.
        Dim hakla As New order
        ' Opening HKLM\Software for writing needs rights to change machine-wide keys. Without them
        ' the click throws before any window is shown.
        key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists, so the count carries over between runs.
        ixmeren = key.CreateSubKey("geb1")
        ixmeren.CreateSubKey("timesrun")

        ' GetValue returns Nothing while the value has not been written. A value that matches no
        ' field falls through every branch: no window opens, this form stays visible and the
        ' counter is left unchanged.
        Dim pot As Object = ixmeren.GetValue("timesrun")

        ' This is a late-bound comparison of an Object with a String, done as text.
        If (pot = a1) Then
            ' The next value is written before the section is shown, so the launch is counted even
            ' if the section window is closed at once.
            ixmeren.SetValue("timesrun", a)
            ' Show is non-modal, so control returns at once and Hide runs next. This form stays
            ' loaded but hidden, and nothing in this handler makes it visible again.
            caymak.Show()
            Me.Hide()
        ElseIf (pot = a) Then
            ' Each branch maps the stored name to the next one in a fixed sequence: a1 to a, a to
            ' b, b to c, and so on through cc to dd. Starting from a1, thirty launches across both
            ' buttons step the value to dd, and the thirty-first click shows order instead.
            ' Because ElseIf stops at the first match, a field whose text equals an earlier one
            ' could never be reached.
            ixmeren.SetValue("timesrun", b)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = b) Then
            ixmeren.SetValue("timesrun", c)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = c) Then
            ixmeren.SetValue("timesrun", d)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = d) Then
            ixmeren.SetValue("timesrun", ee)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = ee) Then
            ixmeren.SetValue("timesrun", ff)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = ff) Then
            ixmeren.SetValue("timesrun", g)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = g) Then
            ixmeren.SetValue("timesrun", h)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = h) Then
            ixmeren.SetValue("timesrun", i)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = i) Then
            ixmeren.SetValue("timesrun", j)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = j) Then
            ixmeren.SetValue("timesrun", k)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = k) Then
            ixmeren.SetValue("timesrun", l)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = l) Then
            ixmeren.SetValue("timesrun", m)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = m) Then
            ixmeren.SetValue("timesrun", n)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = n) Then
            ixmeren.SetValue("timesrun", o)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = o) Then
            ixmeren.SetValue("timesrun", p)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = p) Then
            ixmeren.SetValue("timesrun", q)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = q) Then
            ixmeren.SetValue("timesrun", r)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = r) Then
            ixmeren.SetValue("timesrun", s)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = s) Then
            ixmeren.SetValue("timesrun", t)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = t) Then
            ixmeren.SetValue("timesrun", u)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = u) Then
            ixmeren.SetValue("timesrun", v)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = v) Then
            ixmeren.SetValue("timesrun", w)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = w) Then
            ixmeren.SetValue("timesrun", x)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = x) Then
            ixmeren.SetValue("timesrun", y)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = y) Then
            ixmeren.SetValue("timesrun", z)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = z) Then
            ixmeren.SetValue("timesrun", aa)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = aa) Then
            ixmeren.SetValue("timesrun", bb)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = bb) Then
            ixmeren.SetValue("timesrun", cc)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = cc) Then
            ' At cc the section opens one final time while dd is written. So the click that stores
            ' dd is the last counted launch, not the first refusal.
            ixmeren.SetValue("timesrun", dd)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = dd) Then
            ' This branch writes no value, so dd is the end state. The counter stops advancing,
            ' and every later click on either button lands here and opens order rather than a
            ' section.
            hakla.Show()
            ' Here the form is hidden behind order instead of a section window, so the user is
            ' left with the order form on screen.
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as Button3_Click but opens tour. Both chains must stay identical for the
    ''' shared count to mean the same thing.
    ''' </summary>
    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        ' Only the form type differs from Button3_Click: a tour window opens in place of movmak.
        ' The registry path, the value name and the step sequence are the same.
        Dim caymak As New tour
        Dim key, ixmeren As Microsoft.Win32.RegistryKey
        Dim hakla As New order
        ' This is the same writable open of HKLM\Software as in Button3_Click, and it needs the
        ' same machine-wide rights, or the click throws before tour appears.
        key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ixmeren = key.CreateSubKey("geb1")
        ixmeren.CreateSubKey("timesrun")

        ' This reads the value that Button3_Click writes, so the two buttons advance one sequence.
        ' For example, after two Button3 clicks starting from a1 the value is b, and a click here
        ' then writes c and opens tour.
        Dim pot As Object = ixmeren.GetValue("timesrun")

        If (pot = a1) Then
            ' As in the other handler, the next name is stored before tour is shown, so opening
            ' and at once closing tour still uses up a step.
            ixmeren.SetValue("timesrun", a)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = a) Then
            ixmeren.SetValue("timesrun", b)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = b) Then
            ixmeren.SetValue("timesrun", c)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = c) Then
            ixmeren.SetValue("timesrun", d)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = d) Then
            ixmeren.SetValue("timesrun", ee)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = ee) Then
            ixmeren.SetValue("timesrun", ff)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = ff) Then
            ixmeren.SetValue("timesrun", g)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = g) Then
            ixmeren.SetValue("timesrun", h)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = h) Then
            ixmeren.SetValue("timesrun", i)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = i) Then
            ixmeren.SetValue("timesrun", j)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = j) Then
            ixmeren.SetValue("timesrun", k)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = k) Then
            ixmeren.SetValue("timesrun", l)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = l) Then
            ixmeren.SetValue("timesrun", m)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = m) Then
            ixmeren.SetValue("timesrun", n)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = n) Then
            ixmeren.SetValue("timesrun", o)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = o) Then
            ixmeren.SetValue("timesrun", p)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = p) Then
            ixmeren.SetValue("timesrun", q)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = q) Then
            ixmeren.SetValue("timesrun", r)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = r) Then
            ixmeren.SetValue("timesrun", s)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = s) Then
            ixmeren.SetValue("timesrun", t)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = t) Then
            ixmeren.SetValue("timesrun", u)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = u) Then
            ixmeren.SetValue("timesrun", v)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = v) Then
            ixmeren.SetValue("timesrun", w)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = w) Then
            ixmeren.SetValue("timesrun", x)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = x) Then
            ixmeren.SetValue("timesrun", y)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = y) Then
            ixmeren.SetValue("timesrun", z)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = z) Then
            ixmeren.SetValue("timesrun", aa)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = aa) Then
            ixmeren.SetValue("timesrun", bb)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = bb) Then
            ixmeren.SetValue("timesrun", cc)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = cc) Then
            ' From cc the value becomes dd while tour still opens. This is the last launch the
            ' chain allows through this button or Button3, and the next click on either one goes
            ' to order.
            ixmeren.SetValue("timesrun", dd)
            caymak.Show()
            Me.Hide()
        ElseIf (pot = dd) Then
            ' Reaching dd shows the order form. As in Button3_Click, the value is left at dd, so
            ' this branch repeats on every later click until something outside these handlers
            ' changes timesrun.
            hakla.Show()
            Me.Hide()
        End If
    End Sub

End Class
