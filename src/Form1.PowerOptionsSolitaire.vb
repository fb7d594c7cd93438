' Two button handlers share one run counter kept as the "timesrun" value under the geb1 key of
' HKLM\Software, so clicks on either button advance the same count. Each click reads the stored
' value and matches it against a fixed chain of fields. It then writes the next field in the
' chain, shows a new form and hides this one. Once the stored value reaches dd, the count stops
' advancing and an order form is shown instead. The two handlers differ only in which form they
' open while the count advances, so any change to the chain must be made in both.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the shared counter one step along the chain and opens a new pow form, or opens an
    ''' order form once the chain is used up.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Dim r2 As New pow
        Dim reg, key As Microsoft.Win32.RegistryKey
        Dim r3 As New order
        ' The second argument opens Software for writing; CreateSubKey and SetValue below both
        ' need a writable key and would fail on a read-only one.
        reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists and creates it otherwise, so the first
        ' click and every later one reach the same key.
        key = reg.CreateSubKey("geb1")
        ' This makes a subkey named timesrun, while the counter is the value of the same name on
        ' geb1. The registry keeps subkey and value names apart, so the Select below never reads
        ' this subkey.
        key.CreateSubKey("timesrun")
        ' GetValue returns Nothing when the value is absent. Select Case takes the first matching
        ' case, so if two fields held the same value the later case could never be reached. If no
        ' case matches, nothing is written, no form opens and this form stays visible.
        Select Case key.GetValue("timesrun")
            ' Each of the 30 cases from a1 through cc stores the next field in the chain. For
            ' example, a stored a becomes b on this click and c on the next.
            Case a1
                key.SetValue("timesrun", a)
                r2.Show()
                Hide()
            Case a
                key.SetValue("timesrun", b)
                r2.Show()
                Hide()
            Case b
                key.SetValue("timesrun", c)
                r2.Show()
                Hide()
            Case c
                key.SetValue("timesrun", d)
                r2.Show()
                Hide()
            Case d
                key.SetValue("timesrun", ee)
                r2.Show()
                Hide()
            Case ee
                key.SetValue("timesrun", ff)
                r2.Show()
                Hide()
            Case ff
                key.SetValue("timesrun", g)
                r2.Show()
                Hide()
            Case g
                key.SetValue("timesrun", h)
                r2.Show()
                Hide()
            Case h
                key.SetValue("timesrun", i)
                r2.Show()
                Hide()
            Case i
                key.SetValue("timesrun", j)
                r2.Show()
                Hide()
            Case j
                key.SetValue("timesrun", k)
                r2.Show()
                Hide()
            Case k
                key.SetValue("timesrun", l)
                r2.Show()
                Hide()
            Case l
                key.SetValue("timesrun", m)
                r2.Show()
                Hide()
            Case m
                key.SetValue("timesrun", n)
                r2.Show()
                Hide()
            Case n
                key.SetValue("timesrun", o)
                r2.Show()
                Hide()
            Case o
                key.SetValue("timesrun", p)
                r2.Show()
                Hide()
            Case p
                key.SetValue("timesrun", q)
                r2.Show()
                Hide()
            Case q
                key.SetValue("timesrun", r)
                r2.Show()
                Hide()
            Case r
                key.SetValue("timesrun", s)
                r2.Show()
                Hide()
            Case s
                key.SetValue("timesrun", t)
                r2.Show()
                Hide()
            Case t
                key.SetValue("timesrun", u)
                r2.Show()
                Hide()
            Case u
                key.SetValue("timesrun", v)
                r2.Show()
                Hide()
            Case v
                key.SetValue("timesrun", w)
                r2.Show()
                Hide()
            Case w
                key.SetValue("timesrun", x)
                r2.Show()
                Hide()
            Case x
                key.SetValue("timesrun", y)
                r2.Show()
                Hide()
            Case y
                key.SetValue("timesrun", z)
                r2.Show()
                Hide()
            Case z
                key.SetValue("timesrun", aa)
                r2.Show()
                Hide()
            Case aa
                key.SetValue("timesrun", bb)
                r2.Show()
                Hide()
            Case bb
                key.SetValue("timesrun", cc)
                r2.Show()
                Hide()
            Case cc
                key.SetValue("timesrun", dd)
                r2.Show()
                Hide()
            ' dd ends the chain and nothing new is written, so the stored value stays dd and every
            ' later click from either button lands here again.
            Case dd
                r3.Show()
                Hide()
        End Select

    End Sub

    ''' <summary>
    ''' Uses the same counter logic and the same registry value as Button31_Click, but its advancing
    ''' cases open a solitare form. Clicks on the two buttons therefore draw on one shared count.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim r2 As New solitare
        Dim reg, key As Microsoft.Win32.RegistryKey
        Dim r3 As New order
        reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        key = reg.CreateSubKey("geb1")
        key.CreateSubKey("timesrun")
        ' If Button31_Click last stored dd, this click goes straight to the order case without
        ' opening solitare.
        Select Case key.GetValue("timesrun")
            Case a1
                key.SetValue("timesrun", a)
                r2.Show()
                Hide()
            Case a
                key.SetValue("timesrun", b)
                r2.Show()
                Hide()
            Case b
                key.SetValue("timesrun", c)
                r2.Show()
                Hide()
            Case c
                key.SetValue("timesrun", d)
                r2.Show()
                Hide()
            Case d
                key.SetValue("timesrun", ee)
                r2.Show()
                Hide()
            Case ee
                key.SetValue("timesrun", ff)
                r2.Show()
                Hide()
            Case ff
                key.SetValue("timesrun", g)
                r2.Show()
                Hide()
            Case g
                key.SetValue("timesrun", h)
                r2.Show()
                Hide()
            Case h
                key.SetValue("timesrun", i)
                r2.Show()
                Hide()
            Case i
                key.SetValue("timesrun", j)
                r2.Show()
                Hide()
            Case j
                key.SetValue("timesrun", k)
                r2.Show()
                Hide()
            Case k
                key.SetValue("timesrun", l)
                r2.Show()
                Hide()
            Case l
                key.SetValue("timesrun", m)
                r2.Show()
                Hide()
            Case m
                key.SetValue("timesrun", n)
                r2.Show()
                Hide()
            Case n
                key.SetValue("timesrun", o)
                r2.Show()
                Hide()
            Case o
                key.SetValue("timesrun", p)
                r2.Show()
                Hide()
            Case p
                key.SetValue("timesrun", q)
                r2.Show()
                Hide()
            Case q
                key.SetValue("timesrun", r)
                r2.Show()
                Hide()
            Case r
                key.SetValue("timesrun", s)
                r2.Show()
                Hide()
            Case s
                key.SetValue("timesrun", t)
                r2.Show()
                Hide()
            Case t
                key.SetValue("timesrun", u)
                r2.Show()
                Hide()
            Case u
                key.SetValue("timesrun", v)
                r2.Show()
                Hide()
            Case v
                key.SetValue("timesrun", w)
                r2.Show()
                Hide()
            Case w
                key.SetValue("timesrun", x)
                r2.Show()
                Hide()
            Case x
                key.SetValue("timesrun", y)
                r2.Show()
                Hide()
            Case y
                key.SetValue("timesrun", z)
                r2.Show()
                Hide()
            Case z
                key.SetValue("timesrun", aa)
                r2.Show()
                Hide()
            Case aa
                key.SetValue("timesrun", bb)
                r2.Show()
                Hide()
            Case bb
                key.SetValue("timesrun", cc)
                r2.Show()
                Hide()
            Case cc
                key.SetValue("timesrun", dd)
                r2.Show()
                Hide()
            ' As in Button31_Click, dd is never overwritten, so once it is reached this button can
            ' no longer open the solitare form.
            Case dd
                r3.Show()
                Hide()
        End Select
    End Sub

End Class
