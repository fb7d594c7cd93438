' Two button handlers in Form1 share one usage counter stored as the "timesrun" value under
' HKEY_LOCAL_MACHINE\Software\geb1. Each click reads the counter and matches it against a fixed
' chain of case values, in which every case writes the value the next case tests. Each matched
' case except the last advances the counter and opens a new instance of the handler's own form
' (defrag or cal), then hides Form1. Once the counter holds dd it is no longer advanced, and every
' later click from either button opens an order form instead. The buttons share one count, so
' clicks on both of them use up the same sequence.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Opens a new defrag form while the shared counter is below dd, and an order form once it
    ''' reaches dd. New instances of both forms are created on every click, though only one of them
    ''' is shown.
    ''' </summary>
    Private Sub Button99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        Dim defrag99 As New defrag
        Dim Rk101, Rk102 As Microsoft.Win32.RegistryKey
        Dim Rkser5 As New order
        ' Opening Software with writable set to True needs write access to HKEY_LOCAL_MACHINE.
        ' Without it the call throws, and the handler ends before any registry value is read or
        ' any form is shown.
        Rk101 = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the read below
        ' always has a key to work on, even on the first run.
        Rk102 = Rk101.CreateSubKey("geb1")
        ' This makes a subkey named timesrun. The counter itself is the value of the same name on
        ' geb1, which GetValue and SetValue use below.
        Rk102.CreateSubKey("timesrun")
        Dim timesrun5 As Object
        ' GetValue returns Nothing when the value has not been written yet.
        timesrun5 = Rk102.GetValue("timesrun")

' Select Case tests the cases from top to bottom and takes only the first match. If the stored
' value matches none of them, nothing is written and no form opens.
Select Case timesrun5
            ' Each case stores the value of the next case's test, so the next click lands one step
            ' further along. For example, a stored a1 becomes a, and on the next click a becomes
            ' b. If all the case values are distinct, a counter starting at a1 allows thirty
            ' clicks that open a tool form before it reaches dd.
            Case a1
                ' The counter is written before the form is shown, so this use is counted even if
                ' the user closes the new form at once.
                Rk102.SetValue("timesrun", a)
                Call defrag99.Show()
                Me.Hide()
            Case a
                Rk102.SetValue("timesrun", b)
                Call defrag99.Show()
                Me.Hide()
            Case b
                Rk102.SetValue("timesrun", c)
                Call defrag99.Show()
                Me.Hide()
            Case c
                Rk102.SetValue("timesrun", d)
                Call defrag99.Show()
                Me.Hide()
            Case d
                Rk102.SetValue("timesrun", ee)
                Call defrag99.Show()
                Me.Hide()
            Case ee
                Rk102.SetValue("timesrun", ff)
                Call defrag99.Show()
                Me.Hide()
            Case ff
                Rk102.SetValue("timesrun", g)
                Call defrag99.Show()
                Me.Hide()
            Case g
                Rk102.SetValue("timesrun", h)
                Call defrag99.Show()
                Me.Hide()
            Case h
                Rk102.SetValue("timesrun", i)
                Call defrag99.Show()
                Me.Hide()
            Case i
                Rk102.SetValue("timesrun", j)
                Call defrag99.Show()
                Me.Hide()
            Case j
                Rk102.SetValue("timesrun", k)
                Call defrag99.Show()
                Me.Hide()
            Case k
                Rk102.SetValue("timesrun", l)
                Call defrag99.Show()
                Me.Hide()
            Case l
                Rk102.SetValue("timesrun", m)
                Call defrag99.Show()
                Me.Hide()
            Case m
                Rk102.SetValue("timesrun", n)
                Call defrag99.Show()
                Me.Hide()
            Case n
                Rk102.SetValue("timesrun", o)
                Call defrag99.Show()
                Me.Hide()
            Case o
                Rk102.SetValue("timesrun", p)
                Call defrag99.Show()
                Me.Hide()
            Case p
                Rk102.SetValue("timesrun", q)
                Call defrag99.Show()
                Me.Hide()
            Case q
                Rk102.SetValue("timesrun", r)
                Call defrag99.Show()
                Me.Hide()
            Case r
                Rk102.SetValue("timesrun", s)
                Call defrag99.Show()
                Me.Hide()
            Case s
                Rk102.SetValue("timesrun", t)
                Call defrag99.Show()
                Me.Hide()
            Case t
                Rk102.SetValue("timesrun", u)
                Call defrag99.Show()
                Me.Hide()
            Case u
                Rk102.SetValue("timesrun", v)
                Call defrag99.Show()
                Me.Hide()
            Case v
                Rk102.SetValue("timesrun", w)
                Call defrag99.Show()
                Me.Hide()
            Case w
                Rk102.SetValue("timesrun", x)
                Call defrag99.Show()
                Me.Hide()
            Case x
                Rk102.SetValue("timesrun", y)
                Call defrag99.Show()
                Me.Hide()
            Case y
                Rk102.SetValue("timesrun", z)
                Call defrag99.Show()
                Me.Hide()
            Case z
                Rk102.SetValue("timesrun", aa)
                Call defrag99.Show()
                Me.Hide()
            Case aa
                Rk102.SetValue("timesrun", bb)
                Call defrag99.Show()
                Me.Hide()
            Case bb
                Rk102.SetValue("timesrun", cc)
                Call defrag99.Show()
                Me.Hide()
            Case cc
                Rk102.SetValue("timesrun", dd)
                Call defrag99.Show()
                Me.Hide()
            ' This is the end of the chain. dd is never overwritten, so the counter stays here and
            ' every later click from either button comes back to this case.
            Case dd
                Call Rkser5.Show()
                Me.Hide()
        End Select


    End Sub

    ''' <summary>
    ''' Works the same way as Button99_Click, but opens a cal form. It reads and advances the same
    ''' geb1\timesrun value, so its clicks and Button99's clicks count toward one shared limit.
    ''' </summary>
    Private Sub Button78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button78.Click
        Dim cal5 As New cal
        Dim Rk100, Rk101 As Microsoft.Win32.RegistryKey
        Dim Rkser3 As New order
        ' The same write-access requirement applies here. If HKEY_LOCAL_MACHINE\Software cannot be
        ' opened for writing, the handler throws before the counter is touched.
        Rk100 = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        Rk101 = Rk100.CreateSubKey("geb1")
        Rk101.CreateSubKey("timesrun")
        Dim timesrun3 As Object
        ' The value is read again on every click and never cached. Changes made by the other
        ' button's handler are therefore always seen here.
        timesrun3 = Rk101.GetValue("timesrun")

' The case values and their order must stay in step with Button99_Click. If the two chains
' differed, one button could advance the counter to a value the other handler does not match.
Select Case timesrun3
            Case a1
                Rk101.SetValue("timesrun", a)
                Call cal5.Show()
                Me.Hide()
            Case a
                Rk101.SetValue("timesrun", b)
                Call cal5.Show()
                Me.Hide()
            Case b
                Rk101.SetValue("timesrun", c)
                Call cal5.Show()
                Me.Hide()
            Case c
                Rk101.SetValue("timesrun", d)
                Call cal5.Show()
                Me.Hide()
            Case d
                Rk101.SetValue("timesrun", ee)
                Call cal5.Show()
                Me.Hide()
            Case ee
                Rk101.SetValue("timesrun", ff)
                Call cal5.Show()
                Me.Hide()
            Case ff
                Rk101.SetValue("timesrun", g)
                Call cal5.Show()
                Me.Hide()
            Case g
                Rk101.SetValue("timesrun", h)
                Call cal5.Show()
                Me.Hide()
            Case h
                Rk101.SetValue("timesrun", i)
                Call cal5.Show()
                Me.Hide()
            Case i
                Rk101.SetValue("timesrun", j)
                Call cal5.Show()
                Me.Hide()
            Case j
                Rk101.SetValue("timesrun", k)
                Call cal5.Show()
                Me.Hide()
            Case k
                Rk101.SetValue("timesrun", l)
                Call cal5.Show()
                Me.Hide()
            Case l
                Rk101.SetValue("timesrun", m)
                Call cal5.Show()
                Me.Hide()
            Case m
                Rk101.SetValue("timesrun", n)
                Call cal5.Show()
                Me.Hide()
            Case n
                Rk101.SetValue("timesrun", o)
                Call cal5.Show()
                Me.Hide()
            Case o
                Rk101.SetValue("timesrun", p)
                Call cal5.Show()
                Me.Hide()
            Case p
                Rk101.SetValue("timesrun", q)
                Call cal5.Show()
                Me.Hide()
            Case q
                Rk101.SetValue("timesrun", r)
                Call cal5.Show()
                Me.Hide()
            Case r
                Rk101.SetValue("timesrun", s)
                Call cal5.Show()
                Me.Hide()
            Case s
                Rk101.SetValue("timesrun", t)
                Call cal5.Show()
                Me.Hide()
            Case t
                Rk101.SetValue("timesrun", u)
                Call cal5.Show()
                Me.Hide()
            Case u
                Rk101.SetValue("timesrun", v)
                Call cal5.Show()
                Me.Hide()
            Case v
                Rk101.SetValue("timesrun", w)
                Call cal5.Show()
                Me.Hide()
            Case w
                Rk101.SetValue("timesrun", x)
                Call cal5.Show()
                Me.Hide()
            Case x
                Rk101.SetValue("timesrun", y)
                Call cal5.Show()
                Me.Hide()
            Case y
                Rk101.SetValue("timesrun", z)
                Call cal5.Show()
                Me.Hide()
            Case z
                Rk101.SetValue("timesrun", aa)
                Call cal5.Show()
                Me.Hide()
            Case aa
                Rk101.SetValue("timesrun", bb)
                Call cal5.Show()
                Me.Hide()
            Case bb
                Rk101.SetValue("timesrun", cc)
                Call cal5.Show()
                Me.Hide()
            Case cc
                Rk101.SetValue("timesrun", dd)
                Call cal5.Show()
                Me.Hide()
            ' As in Button99_Click, this case leaves the counter at dd. From here on, Form1 is
            ' hidden behind an order form each time.
            Case dd
                Call Rkser3.Show()
                Me.Hide()
        End Select
    End Sub

End Class
