' Each button press advances a shared launch counter stored under HKLM\Software\geb1 and opens
' another form while hiding this one. Button1 opens restore and Button50 opens sleep, but both
' read and write the same "timesrun" value, so presses on either button move the same sequence.
' The If/ElseIf chain matches the stored value against a1, a, b, c, d, ee, ff, g through z, aa,
' bb, cc, then dd, and writes the next one in that order. Once the value reaches dd, the order
' form is shown instead and nothing more is written.
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both forms are constructed before the registry check, but at most one is shown, and only if
    ''' the stored value matches some branch.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim War As New restore
        Dim cereal As RegistryKey
        Dim Key2 As RegistryKey
        Dim Pickens As New order
        ' Opening HKLM\Software with write access needs administrative rights; without them this
        ' call throws, and no form is shown.
        cereal = Registry.LocalMachine.OpenSubKey("Software", True)  '' True stands for read/write permissions
        ' CreateSubKey opens geb1 if it already exists, so later runs reuse the same counter
        ' instead of resetting it.
        Key2 = cereal.CreateSubKey("geb1")
        ' This creates a subkey named timesrun and discards the returned key. The GetValue and
        ' SetValue calls below act on a named value of geb1, which is a separate entry from this
        ' subkey.
        Key2.CreateSubKey("timesrun")
        Dim ham As Object
        ' The value comes back as Object, so each comparison below is resolved at run time against
        ' whatever type was stored. If the value is absent, GetValue returns Nothing.
        ham = Key2.GetValue("timesrun")
        ' ElseIf stops at the first match, so if two of the compared fields hold equal values,
        ' only the earlier branch runs. If no branch matches, the handler does nothing visible and
        ' this form stays shown.
        If ham = a1 Then
            ' Worked step: a stored value equal to a1 is replaced with a, so the next press lands
            ' in the branch after this one. The chain has 30 such write-and-advance steps before
            ' dd is reached.
            Key2.SetValue("timesrun", a)
            War.Show()
            Me.Hide()
        ElseIf ham = a Then
            Key2.SetValue("timesrun", b)
            War.Show()
            Me.Hide()
        ElseIf ham = b Then
            Key2.SetValue("timesrun", c)
            War.Show()
            Me.Hide()
        ElseIf ham = c Then
            Key2.SetValue("timesrun", d)
            War.Show()
            Me.Hide()
        ElseIf ham = d Then
            ' The sequence goes from d to ee and then to ff before g, so any change to this order
            ' must keep these two fields in place.
            Key2.SetValue("timesrun", ee)
            War.Show()
            Me.Hide()
        ElseIf ham = ee Then
            Key2.SetValue("timesrun", ff)
            War.Show()
            Me.Hide()
        ElseIf ham = ff Then
            Key2.SetValue("timesrun", g)
            War.Show()
            Me.Hide()
        ElseIf ham = g Then
            Key2.SetValue("timesrun", h)
            War.Show()
            Me.Hide()
        ElseIf ham = h Then
            Key2.SetValue("timesrun", i)
            War.Show()
            Me.Hide()
        ElseIf ham = i Then
            Key2.SetValue("timesrun", j)
            War.Show()
            Me.Hide()
        ElseIf ham = j Then
            Key2.SetValue("timesrun", k)
            War.Show()
            Me.Hide()
        ElseIf ham = k Then
            Key2.SetValue("timesrun", l)
            War.Show()
            Me.Hide()
        ElseIf ham = l Then
            Key2.SetValue("timesrun", m)
            War.Show()
            Me.Hide()
        ElseIf ham = m Then
            Key2.SetValue("timesrun", n)
            War.Show()
            Me.Hide()
        ElseIf ham = n Then
            Key2.SetValue("timesrun", o)
            War.Show()
            Me.Hide()
        ElseIf ham = o Then
            Key2.SetValue("timesrun", p)
            War.Show()
            Me.Hide()
        ElseIf ham = p Then
            Key2.SetValue("timesrun", q)
            War.Show()
            Me.Hide()
        ElseIf ham = q Then
            Key2.SetValue("timesrun", r)
            War.Show()
            Me.Hide()

        ElseIf ham = r Then
            Key2.SetValue("timesrun", s)
            War.Show()
            Me.Hide()
        ElseIf ham = s Then
            Key2.SetValue("timesrun", t)
            War.Show()
            Me.Hide()
        ElseIf ham = t Then
            Key2.SetValue("timesrun", u)
            War.Show()
            Me.Hide()
        ElseIf ham = u Then
            Key2.SetValue("timesrun", v)
            War.Show()
            Me.Hide()
        ElseIf ham = v Then
            Key2.SetValue("timesrun", w)
            War.Show()
            Me.Hide()
        ElseIf ham = w Then
            Key2.SetValue("timesrun", x)
            War.Show()
            Me.Hide()
        ElseIf ham = x Then
            Key2.SetValue("timesrun", y)
            War.Show()
            Me.Hide()
        ElseIf ham = y Then
            Key2.SetValue("timesrun", z)
            War.Show()
            Me.Hide()
        ElseIf ham = z Then
            Key2.SetValue("timesrun", aa)
            War.Show()
            Me.Hide()
        ElseIf ham = aa Then
            Key2.SetValue("timesrun", bb)
            War.Show()
            Me.Hide()
        ElseIf ham = bb Then
            Key2.SetValue("timesrun", cc)
            War.Show()
            Me.Hide()
        ElseIf ham = cc Then
            Key2.SetValue("timesrun", dd)
            War.Show()
            Me.Hide()
        ElseIf ham = dd Then
            ' At dd there is no SetValue, so the stored value stays dd, and every later press on
            ' either button lands here and shows the order form again.
            Pickens.Show()
            Me.Hide()

        End If

    End Sub

    ''' <summary>
    ''' This handler is identical to Button1_Click except that it shows sleep instead of restore.
    ''' Changes to the sequence must be made in both places, or the two buttons will drift apart on
    ''' the shared value.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        Dim War As New sleep
        Dim cereal As RegistryKey
        Dim Key2 As RegistryKey
        Dim Pickens As New order
        ' The same key and value as Button1_Click are used here, so a count reached through one
        ' button carries over to the other.
        cereal = Registry.LocalMachine.OpenSubKey("Software", True)  '' True stands for read/write permissions
        Key2 = cereal.CreateSubKey("geb1")
        Key2.CreateSubKey("timesrun")
        Dim ham As Object
        ham = Key2.GetValue("timesrun")
        ' The same successor order applies here: for example, a stored value equal to c becomes d,
        ' and the next press finds d and writes ee.
        If ham = a1 Then
            Key2.SetValue("timesrun", a)
            War.Show()
            Me.Hide()
        ElseIf ham = a Then
            Key2.SetValue("timesrun", b)
            War.Show()
            Me.Hide()
        ElseIf ham = b Then
            Key2.SetValue("timesrun", c)
            War.Show()
            Me.Hide()
        ElseIf ham = c Then
            Key2.SetValue("timesrun", d)
            War.Show()
            Me.Hide()
        ElseIf ham = d Then
            Key2.SetValue("timesrun", ee)
            War.Show()
            Me.Hide()
        ElseIf ham = ee Then
            Key2.SetValue("timesrun", ff)
            War.Show()
            Me.Hide()
        ElseIf ham = ff Then
            Key2.SetValue("timesrun", g)
            War.Show()
            Me.Hide()
        ElseIf ham = g Then
            Key2.SetValue("timesrun", h)
            War.Show()
            Me.Hide()
        ElseIf ham = h Then
            Key2.SetValue("timesrun", i)
            War.Show()
            Me.Hide()
        ElseIf ham = i Then
            Key2.SetValue("timesrun", j)
            War.Show()
            Me.Hide()
        ElseIf ham = j Then
            Key2.SetValue("timesrun", k)
            War.Show()
            Me.Hide()
        ElseIf ham = k Then
            Key2.SetValue("timesrun", l)
            War.Show()
            Me.Hide()
        ElseIf ham = l Then
            Key2.SetValue("timesrun", m)
            War.Show()
            Me.Hide()
        ElseIf ham = m Then
            Key2.SetValue("timesrun", n)
            War.Show()
            Me.Hide()
        ElseIf ham = n Then
            Key2.SetValue("timesrun", o)
            War.Show()
            Me.Hide()
        ElseIf ham = o Then
            Key2.SetValue("timesrun", p)
            War.Show()
            Me.Hide()
        ElseIf ham = p Then
            Key2.SetValue("timesrun", q)
            War.Show()
            Me.Hide()
        ElseIf ham = q Then
            Key2.SetValue("timesrun", r)
            War.Show()
            Me.Hide()

        ElseIf ham = r Then
            Key2.SetValue("timesrun", s)
            War.Show()
            Me.Hide()
        ElseIf ham = s Then
            Key2.SetValue("timesrun", t)
            War.Show()
            Me.Hide()
        ElseIf ham = t Then
            Key2.SetValue("timesrun", u)
            War.Show()
            Me.Hide()
        ElseIf ham = u Then
            Key2.SetValue("timesrun", v)
            War.Show()
            Me.Hide()
        ElseIf ham = v Then
            Key2.SetValue("timesrun", w)
            War.Show()
            Me.Hide()
        ElseIf ham = w Then
            Key2.SetValue("timesrun", x)
            War.Show()
            Me.Hide()
        ElseIf ham = x Then
            Key2.SetValue("timesrun", y)
            War.Show()
            Me.Hide()
        ElseIf ham = y Then
            Key2.SetValue("timesrun", z)
            War.Show()
            Me.Hide()
        ElseIf ham = z Then
            Key2.SetValue("timesrun", aa)
            War.Show()
            Me.Hide()
        ElseIf ham = aa Then
            Key2.SetValue("timesrun", bb)
            War.Show()
            Me.Hide()
        ElseIf ham = bb Then
            Key2.SetValue("timesrun", cc)
            War.Show()
            Me.Hide()
        ElseIf ham = cc Then
            Key2.SetValue("timesrun", dd)
            War.Show()
            Me.Hide()
        ElseIf ham = dd Then
            ' As in Button1_Click, reaching dd leaves the value unchanged and hands off to the
            ' order form on every later press.
            Pickens.Show()
            Me.Hide()

        End If
    End Sub
End Class
