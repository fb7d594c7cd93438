' Two button handlers share a run counter kept as the "timesrun" value under
' HKEY_LOCAL_MACHINE\Software\geb1. Each click reads that value, matches it against a fixed chain
' (a1, a, b, … cc, dd) and writes back the next value in the chain. It then shows a newly created
' form and hides this one. Once the value reaches dd, neither handler advances it again and both
' show an order form instead. Because both handlers read and write the same value, clicks on
' either button move one shared counter.
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a setacc form while the shared counter has not reached dd, advancing the counter one
    ''' step per click. The logic matches Button35_Click except for the form type created, so any
    ''' change to the chain must be made in both handlers.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click

        ' A new setacc and a new order form are built on every click, but only one of them is
        ' shown, depending on which case matches.
        Dim joystick As New setacc
        Dim winver As RegistryKey
        Dim regedit As RegistryKey
        Dim ord As New order
        ' Opening Software under HKEY_LOCAL_MACHINE with write access needs administrative rights,
        ' and without them this call throws, so the click does nothing further. If the key cannot
        ' be opened, winver is Nothing and the next line fails.
        winver = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the counter
        ' persists between runs of the program.
        regedit = winver.CreateSubKey("geb1")
        ' This creates a subkey named timesrun, which is separate from the value of the same name
        ' that the Select below reads and writes.
        regedit.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value has never been written. If the stored value
        ' matches none of the cases, no branch runs: nothing is written, no form is shown and this
        ' form stays visible. Cases are tried top to bottom, so if two compared values were equal,
        ' only the first matching case would run.
        Select Case regedit.GetValue("timesrun")
            ' For example, a stored value equal to a1 is replaced by a and the form is shown. The
            ' next click finds a, writes b, and so on. There are 30 advancing cases from a1
            ' through cc, so with distinct values, a counter starting at a1 allows 30 clicks
            ' before it reaches dd.
            Case a1
                regedit.SetValue("timesrun", a)
                joystick.Show()
                Me.Hide()
            Case a
                regedit.SetValue("timesrun", b)
                joystick.Show()
                Me.Hide()
            Case b
                regedit.SetValue("timesrun", c)
                joystick.Show()
                Me.Hide()
            Case c
                regedit.SetValue("timesrun", d)
                joystick.Show()
                Me.Hide()
            Case d
                regedit.SetValue("timesrun", ee)
                joystick.Show()
                Me.Hide()
            Case ee
                regedit.SetValue("timesrun", ff)
                joystick.Show()
                Me.Hide()
            Case ff
                regedit.SetValue("timesrun", g)
                joystick.Show()
                Me.Hide()
            Case g
                regedit.SetValue("timesrun", h)
                joystick.Show()
                Me.Hide()
            Case h
                regedit.SetValue("timesrun", i)
                joystick.Show()
                Me.Hide()
            Case i
                regedit.SetValue("timesrun", j)
                joystick.Show()
                Me.Hide()
            Case j
                regedit.SetValue("timesrun", k)
                joystick.Show()
                Me.Hide()
            Case k
                regedit.SetValue("timesrun", l)
                joystick.Show()
                Me.Hide()
            Case l
                regedit.SetValue("timesrun", m)
                joystick.Show()
                Me.Hide()
            Case m
                regedit.SetValue("timesrun", n)
                joystick.Show()
                Me.Hide()
            Case n
                regedit.SetValue("timesrun", o)
                joystick.Show()
                Me.Hide()
            Case o
                regedit.SetValue("timesrun", p)
                joystick.Show()
                Me.Hide()
            Case p
                regedit.SetValue("timesrun", q)
                joystick.Show()
                Me.Hide()
            Case q
                regedit.SetValue("timesrun", r)
                joystick.Show()
                Me.Hide()
            Case r
                regedit.SetValue("timesrun", s)
                joystick.Show()
                Me.Hide()
            Case s
                regedit.SetValue("timesrun", t)
                joystick.Show()
                Me.Hide()
            Case t
                regedit.SetValue("timesrun", u)
                joystick.Show()
                Me.Hide()
            Case u
                regedit.SetValue("timesrun", v)
                joystick.Show()
                Me.Hide()

            Case v
                regedit.SetValue("timesrun", w)
                joystick.Show()
                Me.Hide()
            Case w
                regedit.SetValue("timesrun", x)
                joystick.Show()
                Me.Hide()
            Case x
                regedit.SetValue("timesrun", y)
                joystick.Show()
                Me.Hide()
            Case y
                regedit.SetValue("timesrun", z)
                joystick.Show()
                Me.Hide()
            Case z
                regedit.SetValue("timesrun", aa)
                joystick.Show()
                Me.Hide()
            Case aa
                regedit.SetValue("timesrun", bb)
                joystick.Show()
                Me.Hide()
            Case bb
                regedit.SetValue("timesrun", cc)
                joystick.Show()
                Me.Hide()
            Case cc
                regedit.SetValue("timesrun", dd)
                joystick.Show()
                Me.Hide()
            ' dd ends the chain and nothing is written here. The value therefore stays dd, and
            ' every later click on either button lands in this case and shows the order form.
            Case dd
                ord.Show()
                Me.Hide()
        End Select
    End Sub
    ''' <summary>
    ''' Walks the same counter as Button41_Click, but the form shown on each advancing step is a
    ''' joystick instance.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Dim joystick As New joystick
        Dim winver As RegistryKey
        Dim regedit As RegistryKey
        Dim ord As New order
        ' Opens the same geb1 key as Button41_Click, so both buttons draw from one shared timesrun
        ' count and need the same write access to HKEY_LOCAL_MACHINE.
        winver = Registry.LocalMachine.OpenSubKey("Software", True)
        regedit = winver.CreateSubKey("geb1")
        regedit.CreateSubKey("timesrun")
        ' The value read here may have been advanced by Button41_Click, in which case this handler
        ' continues from the next step rather than from a1.
        Select Case regedit.GetValue("timesrun")
            Case a1
                regedit.SetValue("timesrun", a)
                joystick.Show()
                Me.Hide()
            Case a
                regedit.SetValue("timesrun", b)
                joystick.Show()
                Me.Hide()
            Case b
                regedit.SetValue("timesrun", c)
                joystick.Show()
                Me.Hide()
            Case c
                regedit.SetValue("timesrun", d)
                joystick.Show()
                Me.Hide()
            Case d
                regedit.SetValue("timesrun", ee)
                joystick.Show()
                Me.Hide()
            Case ee
                regedit.SetValue("timesrun", ff)
                joystick.Show()
                Me.Hide()
            Case ff
                regedit.SetValue("timesrun", g)
                joystick.Show()
                Me.Hide()
            Case g
                regedit.SetValue("timesrun", h)
                joystick.Show()
                Me.Hide()
            Case h
                regedit.SetValue("timesrun", i)
                joystick.Show()
                Me.Hide()
            Case i
                regedit.SetValue("timesrun", j)
                joystick.Show()
                Me.Hide()
            Case j
                regedit.SetValue("timesrun", k)
                joystick.Show()
                Me.Hide()
            Case k
                regedit.SetValue("timesrun", l)
                joystick.Show()
                Me.Hide()
            Case l
                regedit.SetValue("timesrun", m)
                joystick.Show()
                Me.Hide()
            Case m
                regedit.SetValue("timesrun", n)
                joystick.Show()
                Me.Hide()
            Case n
                regedit.SetValue("timesrun", o)
                joystick.Show()
                Me.Hide()
            Case o
                regedit.SetValue("timesrun", p)
                joystick.Show()
                Me.Hide()
            Case p
                regedit.SetValue("timesrun", q)
                joystick.Show()
                Me.Hide()
            Case q
                regedit.SetValue("timesrun", r)
                joystick.Show()
                Me.Hide()
            Case r
                regedit.SetValue("timesrun", s)
                joystick.Show()
                Me.Hide()
            Case s
                regedit.SetValue("timesrun", t)
                joystick.Show()
                Me.Hide()
            Case t
                regedit.SetValue("timesrun", u)
                joystick.Show()
                Me.Hide()
            Case u
                regedit.SetValue("timesrun", v)
                joystick.Show()
                Me.Hide()

            Case v
                regedit.SetValue("timesrun", w)
                joystick.Show()
                Me.Hide()
            Case w
                regedit.SetValue("timesrun", x)
                joystick.Show()
                Me.Hide()
            Case x
                regedit.SetValue("timesrun", y)
                joystick.Show()
                Me.Hide()
            Case y
                regedit.SetValue("timesrun", z)
                joystick.Show()
                Me.Hide()
            Case z
                regedit.SetValue("timesrun", aa)
                joystick.Show()
                Me.Hide()
            Case aa
                regedit.SetValue("timesrun", bb)
                joystick.Show()
                Me.Hide()
            Case bb
                regedit.SetValue("timesrun", cc)
                joystick.Show()
                Me.Hide()
            Case cc
                regedit.SetValue("timesrun", dd)
                joystick.Show()
                Me.Hide()
            ' This is the terminal step for this button as well: the count is left at dd, so the
            ' order form appears on this and every later click.
            Case dd
                ord.Show()
                Me.Hide()
        End Select

    End Sub
End Class
