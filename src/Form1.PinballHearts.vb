Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Pinball and hearts share one registry value, so starting from a1 the two games together get
    ''' 30 launches (a1 to a is the 1st, cc to dd is the 30th). The 31st click shows the order form.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'start up games
        Dim f As New pinball
        ' reg2 holds the Software key, opened writable so that the geb1 subkey can be created
        ' under it; it is only needed to reach reg1.
        Dim reg2 As RegistryKey
        ' reg1 is the geb1 key, where the shared timesrun value lives; every read and write of the
        ' counter in this handler goes through it.
        Dim reg1 As RegistryKey
        ' The order form is built on every click, but it is shown only when the counter has
        ' reached its final step; on any other click the instance is never displayed.
        Dim ord As New order
        ' Opening Software under LocalMachine for writing needs rights to that key. Without them
        ' the call throws and no game starts.
        reg2 = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it on a first run, so the
        ' counter value may be absent the first time through.
        reg1 = reg2.CreateSubKey("geb1")
        ' This makes a subkey called timesrun under geb1, while the counter itself is read and
        ' written as a value of the same name on geb1; the registry keeps subkeys and values
        ' apart.
        reg1.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value is absent. A stored value that matches none of
        ' the fields falls through every branch, so nothing opens and the launcher stays visible.
        Dim didwin As Object = reg1.GetValue("timesrun")
        ' didwin is an Object, so each = is resolved at run time, which needs Option Strict Off
        ' for this file. The ElseIf chain takes the first match and moves the stored marker one
        ' step along. For example, a stored c is the fourth launch: a1 to a, a to b, b to c, and
        ' now c to d.
        If didwin = a1 Then
            ' The counter is written before the game form is shown, so the run is counted even if
            ' showing the form fails.
            reg1.SetValue("timesrun", a)
            ' Show is modeless, so the handler returns at once while the game runs, and the
            ' launcher is hidden rather than closed.
            f.Show()
            ' The launcher stays alive while hidden.
            Me.Hide()
        ElseIf didwin = a Then
            reg1.SetValue("timesrun", b)
            f.Show()
            Me.Hide()
        ElseIf didwin = b Then
            reg1.SetValue("timesrun", c)
            f.Show()
            Me.Hide()
        ElseIf didwin = c Then
            reg1.SetValue("timesrun", d)
            f.Show()
            Me.Hide()
        ElseIf didwin = d Then
            reg1.SetValue("timesrun", ee)
            f.Show()
            Me.Hide()
        ElseIf didwin = ee Then
            reg1.SetValue("timesrun", ff)
            f.Show()
            Me.Hide()
        ElseIf didwin = ff Then
            reg1.SetValue("timesrun", g)
            f.Show()
            Me.Hide()
        ElseIf didwin = g Then
            reg1.SetValue("timesrun", h)
            f.Show()
            Me.Hide()
        ElseIf didwin = h Then
            reg1.SetValue("timesrun", i)
            f.Show()
            Me.Hide()
        ElseIf didwin = i Then
            reg1.SetValue("timesrun", j)
            f.Show()
            Me.Hide()
        ElseIf didwin = j Then
            reg1.SetValue("timesrun", k)
            f.Show()
            Me.Hide()
        ElseIf didwin = k Then
            reg1.SetValue("timesrun", l)
            f.Show()
            Me.Hide()
        ElseIf didwin = l Then
            reg1.SetValue("timesrun", m)
            f.Show()
            Me.Hide()
        ElseIf didwin = m Then
            reg1.SetValue("timesrun", n)
            f.Show()
            Me.Hide()
        ElseIf didwin = n Then
            reg1.SetValue("timesrun", o)
            f.Show()
            Me.Hide()
        ElseIf didwin = o Then
            reg1.SetValue("timesrun", p)
            f.Show()
            Me.Hide()
        ElseIf didwin = p Then
            reg1.SetValue("timesrun", q)
            f.Show()
            Me.Hide()
        ElseIf didwin = q Then
            reg1.SetValue("timesrun", r)
            f.Show()
            Me.Hide()
        ElseIf didwin = r Then
            reg1.SetValue("timesrun", s)
            f.Show()
            Me.Hide()
        ElseIf didwin = s Then
            reg1.SetValue("timesrun", t)
            f.Show()
            Me.Hide()
        ElseIf didwin = t Then
            reg1.SetValue("timesrun", u)
            f.Show()
            Me.Hide()
        ElseIf didwin = u Then
            reg1.SetValue("timesrun", v)
            f.Show()
            Me.Hide()
        ElseIf didwin = v Then
            reg1.SetValue("timesrun", w)
            f.Show()
            Me.Hide()
        ElseIf didwin = w Then
            reg1.SetValue("timesrun", x)
            f.Show()
            Me.Hide()
        ElseIf didwin = x Then
            reg1.SetValue("timesrun", y)
            f.Show()
            Me.Hide()
        ElseIf didwin = y Then
            reg1.SetValue("timesrun", z)
            f.Show()
            Me.Hide()
        ElseIf didwin = z Then
            reg1.SetValue("timesrun", aa)
            f.Show()
            Me.Hide()
        ElseIf didwin = aa Then
            reg1.SetValue("timesrun", bb)
            f.Show()
            Me.Hide()
        ElseIf didwin = bb Then
            reg1.SetValue("timesrun", cc)
            f.Show()
            Me.Hide()
        ElseIf didwin = cc Then
            ' Writing dd is the 30th and last counting step, matching the count in the summary
            ' above.
            reg1.SetValue("timesrun", dd)
            f.Show()
            Me.Hide()
        ElseIf didwin = dd Then
            ' The dd branch writes nothing, so the counter stays at dd. Every later click from
            ' either button lands here again and shows the order form; nothing in these handlers
            ' moves the value back.
            ord.Show()
            Me.Hide()
        End If
    End Sub
    ''' <summary>
    ''' This mirrors Button6_Click with the hearts form. Any change to the chain or the registry
    ''' path must be made in both handlers, or the games will count against different limits.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Only the form type differs from Button6_Click; from here on, every registry step and
        ' branch matches it.
        Dim f As New hearts
        Dim reg2 As RegistryKey
        Dim reg1 As RegistryKey
        ' As in the pinball handler, this order instance is displayed only on the dd branch.
        Dim ord As New order
        ' This needs the same write rights to LocalMachine\Software. Without them the click throws
        ' before the counter is read, and hearts does not start.
        reg2 = Registry.LocalMachine.OpenSubKey("Software", True)
        ' Both handlers must open the same geb1 key name, or hearts would keep a separate counter
        ' of its own.
        reg1 = reg2.CreateSubKey("geb1")
        reg1.CreateSubKey("timesrun")
        ' This reads the same geb1 timesrun value that Button6_Click advances.
        Dim didwin As Object = reg1.GetValue("timesrun")
        ' Because this advances the same value, launches are spent from one pool. For example,
        ' after 10 pinball launches the marker stands 10 steps along, and hearts gets the
        ' remaining 20 before reaching dd.
        If didwin = a1 Then
            reg1.SetValue("timesrun", a)
            f.Show()
            Me.Hide()
        ElseIf didwin = a Then
            reg1.SetValue("timesrun", b)
            f.Show()
            Me.Hide()
        ElseIf didwin = b Then
            reg1.SetValue("timesrun", c)
            f.Show()
            Me.Hide()
        ElseIf didwin = c Then
            reg1.SetValue("timesrun", d)
            f.Show()
            Me.Hide()
        ElseIf didwin = d Then
            reg1.SetValue("timesrun", ee)
            f.Show()
            Me.Hide()
        ElseIf didwin = ee Then
            reg1.SetValue("timesrun", ff)
            f.Show()
            Me.Hide()
        ElseIf didwin = ff Then
            reg1.SetValue("timesrun", g)
            f.Show()
            Me.Hide()
        ElseIf didwin = g Then
            reg1.SetValue("timesrun", h)
            f.Show()
            Me.Hide()
        ElseIf didwin = h Then
            reg1.SetValue("timesrun", i)
            f.Show()
            Me.Hide()
        ElseIf didwin = i Then
            reg1.SetValue("timesrun", j)
            f.Show()
            Me.Hide()
        ElseIf didwin = j Then
            reg1.SetValue("timesrun", k)
            f.Show()
            Me.Hide()
        ElseIf didwin = k Then
            reg1.SetValue("timesrun", l)
            f.Show()
            Me.Hide()
        ElseIf didwin = l Then
            reg1.SetValue("timesrun", m)
            f.Show()
            Me.Hide()
        ElseIf didwin = m Then
            reg1.SetValue("timesrun", n)
            f.Show()
            Me.Hide()
        ElseIf didwin = n Then
            reg1.SetValue("timesrun", o)
            f.Show()
            Me.Hide()
        ElseIf didwin = o Then
            reg1.SetValue("timesrun", p)
            f.Show()
            Me.Hide()
        ElseIf didwin = p Then
            reg1.SetValue("timesrun", q)
            f.Show()
            Me.Hide()
        ElseIf didwin = q Then
            reg1.SetValue("timesrun", r)
            f.Show()
            Me.Hide()
        ElseIf didwin = r Then
            reg1.SetValue("timesrun", s)
            f.Show()
            Me.Hide()
        ElseIf didwin = s Then
            reg1.SetValue("timesrun", t)
            f.Show()
            Me.Hide()
        ElseIf didwin = t Then
            reg1.SetValue("timesrun", u)
            f.Show()
            Me.Hide()
        ElseIf didwin = u Then
            reg1.SetValue("timesrun", v)
            f.Show()
            Me.Hide()
        ElseIf didwin = v Then
            reg1.SetValue("timesrun", w)
            f.Show()
            Me.Hide()
        ElseIf didwin = w Then
            reg1.SetValue("timesrun", x)
            f.Show()
            Me.Hide()
        ElseIf didwin = x Then
            reg1.SetValue("timesrun", y)
            f.Show()
            Me.Hide()
        ElseIf didwin = y Then
            reg1.SetValue("timesrun", z)
            f.Show()
            Me.Hide()
        ElseIf didwin = z Then
            reg1.SetValue("timesrun", aa)
            f.Show()
            Me.Hide()
        ElseIf didwin = aa Then
            reg1.SetValue("timesrun", bb)
            f.Show()
            Me.Hide()
        ElseIf didwin = bb Then
            reg1.SetValue("timesrun", cc)
            f.Show()
            Me.Hide()
        ElseIf didwin = cc Then
            reg1.SetValue("timesrun", dd)
            f.Show()
            ' After this write, the next click on either button reaches the dd branch.
            Me.Hide()
        ElseIf didwin = dd Then
            ' Once dd is stored, both games show the order form instead of starting, whichever
            ' game used up the last launch.
            ord.Show()
            Me.Hide()
        End If
    End Sub
End Class
