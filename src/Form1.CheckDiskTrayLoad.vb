' Runs a usage-limited trial by keeping a counter in the registry value "timesrun" under
' HKLM\Software\geb1, and moves the user between this form and other forms. On load, the processor
' architecture is read from the machine environment key. The 64-bit branch quits, and the 32-bit
' branch reads the counter and shows the remaining uses in the title. Each click of Button36 moves
' the counter one step along a fixed chain of 30 values and opens the chkdsk form, until the last
' value, where the order form opens instead. Both handlers depend on the same chain in the same
' order, so a change to one Select Case must be copied to the other.
Option Explicit On
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances the trial counter by one step and opens the next form; the title text that
    ''' Form1_Load builds on the next start reflects the value written here.
    ''' </summary>
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        ' A new chkdsk form is created on every click, but it is only shown when the stored value
        ' matches one of the advancing cases.
        Dim f As New chkdsk()
        Dim regkey As RegistryKey
        Dim regkey2 As RegistryKey
        Dim orderForm As New order()
        ' Opening with writable set to True needs write access to HKLM; without that permission
        ' the call throws before any counter logic runs.
        regkey = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it exists and creates it otherwise, so this handler works
        ' even if the load path never ran.
        regkey2 = regkey.CreateSubKey("geb1")
        regkey2.CreateSubKey("timesrun")

        ' The registry value comes back as an Object and is compared with each case in turn. A
        ' stored value that matches no case leaves everything unchanged: nothing is written and no
        ' form opens.
        Select Case regkey2.GetValue("timesrun")

            ' Each case writes the value of the case that follows it, then swaps to chkdsk. For
            ' example, a stored a1 becomes a, and the next load shows 29 uses instead of 30.
            Case a1
                regkey2.SetValue("timesrun", a)
                f.Show()
                Me.Hide()
            Case a
                regkey2.SetValue("timesrun", b)
                f.Show()
                Me.Hide()
            Case b
                regkey2.SetValue("timesrun", c)
                f.Show()
                Me.Hide()
            Case c
                regkey2.SetValue("timesrun", d)
                f.Show()
                Me.Hide()
            Case d
                regkey2.SetValue("timesrun", ee)
                f.Show()
                Me.Hide()
            ' After d the chain continues with ee and ff, then g through z. The order of these
            ' cases, not the names, defines the sequence, and it must match the title table in
            ' Form1_Load.
            Case ee
                regkey2.SetValue("timesrun", ff)
                f.Show()
                Me.Hide()
            Case ff
                regkey2.SetValue("timesrun", g)
                f.Show()
                Me.Hide()
            Case g
                regkey2.SetValue("timesrun", h)
                f.Show()
                Me.Hide()
            Case h
                regkey2.SetValue("timesrun", i)
                f.Show()
                Me.Hide()
            Case i
                regkey2.SetValue("timesrun", j)
                f.Show()
                Me.Hide()
            Case j
                regkey2.SetValue("timesrun", k)
                f.Show()
                Me.Hide()
            Case k
                regkey2.SetValue("timesrun", l)
                f.Show()
                Me.Hide()
            Case l
                regkey2.SetValue("timesrun", m)
                f.Show()
                Me.Hide()
            Case m
                regkey2.SetValue("timesrun", n)
                f.Show()
                Me.Hide()
            Case n
                regkey2.SetValue("timesrun", o)
                f.Show()
                Me.Hide()
            Case o
                regkey2.SetValue("timesrun", p)
                f.Show()
                Me.Hide()
            Case p
                regkey2.SetValue("timesrun", q)
                f.Show()
                Me.Hide()
            Case q
                regkey2.SetValue("timesrun", r)
                f.Show()
                Me.Hide()
            Case r
                regkey2.SetValue("timesrun", s)
                f.Show()
                Me.Hide()
            Case s
                regkey2.SetValue("timesrun", t)
                f.Show()
                Me.Hide()
            Case t
                regkey2.SetValue("timesrun", u)
                f.Show()
                Me.Hide()
            Case u
                regkey2.SetValue("timesrun", v)
                f.Show()
                Me.Hide()
            Case v
                regkey2.SetValue("timesrun", w)
                f.Show()
                Me.Hide()
            Case w
                regkey2.SetValue("timesrun", x)
                f.Show()
                Me.Hide()
            Case x
                regkey2.SetValue("timesrun", y)
                f.Show()
                Me.Hide()
            Case y
                regkey2.SetValue("timesrun", z)
                f.Show()
                Me.Hide()
            ' After z the chain moves on to aa, bb, cc and finally dd.
            Case z
                regkey2.SetValue("timesrun", aa)
                f.Show()
                Me.Hide()
            Case aa
                regkey2.SetValue("timesrun", bb)
                f.Show()
                Me.Hide()
            Case bb
                regkey2.SetValue("timesrun", cc)
                f.Show()
                Me.Hide()
            ' This is the 30th advancing step counted from a1. It writes dd, the terminal value,
            ' which Form1_Load shows as expired.
            Case cc
                regkey2.SetValue("timesrun", dd)
                f.Show()
                Me.Hide()
            ' The terminal case writes nothing, so the counter stays at dd and every later click
            ' opens the order form instead of chkdsk.
            Case dd
                orderForm.Show()
                ' Hide only makes the form invisible. The form and the application keep running
                ' behind the newly shown form.
                Me.Hide()

        End Select
    End Sub
    ''' <summary>
    ''' Restores the window from the tray: the icon is hidden and the form is shown maximized.
    ''' MenuItem1_Click does the same, so a change to restore behaviour belongs in both.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        NotifyIcon1.Visible = False
        Me.Show()
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' This menu entry restores the window the same way a click on the tray icon does.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        NotifyIcon1.Visible = False
        Me.Show()
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Application.Exit closes every open form, including any hidden one, and ends the message
        ' loop.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Opens order2, which is a different form from the order form that Button36 opens once the
    ''' counter reaches its end, and hides this form.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim order As New order2()
        order.Show()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Chooses at startup whether the program continues, based on the machine's processor
    ''' architecture. On the 32-bit path it turns the stored counter into the title text.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RgKey As RegistryKey
        Dim RetVal As Object
        Dim architect As String
        Dim architect2 As String
        Dim regkey As RegistryKey
        Dim regkey2 As RegistryKey
        Dim Val As Object
        'Step 1 : Open Key '
        RgKey = Registry.LocalMachine
        ' The key is opened read-only. If OpenSubKey finds no such key it returns Nothing, and the
        ' GetValue call that follows would then throw.
        RgKey = RgKey.OpenSubKey("SYSTEM\\CurrentControlSet\\Control\\Session Manager\\Environment")
        'Step 2 : read value "PROCESSOR_ARCHITECTURE"'
        RetVal = RgKey.GetValue("PROCESSOR_ARCHITECTURE")
        ' Both targets are lower case because they are compared with the lower-cased registry
        ' value.
        architect = "amd64"
        architect2 = "x86"

        ' Only "amd64" and "x86" are handled, in any case, as Windows stores "AMD64". Any other or
        ' missing value runs neither branch, so the title keeps its default and the counter is not read.
        Select Case LCase(RetVal)

            Case architect
                ' The form is hidden before the message box appears, and the application exits
                ' after the user dismisses it.
                Me.Hide()
                MessageBox.Show("Program only runs on 32bit systems")
                Application.Exit()

            Case architect2
                ' These are the same open-or-create steps as in Button36_Click, so geb1 exists
                ' before its value is read.
                regkey = Registry.LocalMachine.OpenSubKey("Software", True)
                regkey2 = regkey.CreateSubKey("geb1")
                regkey2.CreateSubKey("timesrun")
                ' If the value is absent, Val matches none of the cases below and the title keeps
                ' its default text.
                Val = regkey2.GetValue("timesrun")

                ' Each case maps one chain value to a remaining-use count. a1 gives 30 and each
                ' later case gives one fewer. For example, three clicks starting from a1 leave the
                ' value c, and the title shows 27.
                Select Case Val

                    Case a1
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 30 uses left!"
                    Case a
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 29 uses left!"
                    Case b
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 28 uses left!"
                    Case c
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 27 uses left!"
                    Case d
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 26 uses left!"
                    Case ee
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 25 uses left!"
                    Case ff
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 24 uses left!"
                    Case g
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 23 uses left!"
                    Case h
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 22 uses left!"
                    Case i
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 21 uses left!"
                    Case j
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 20 uses left!"
                    Case k
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 19 uses left!"
                    Case l
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 18 uses left!"
                    Case m
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 17 uses left!"
                    Case n
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 16 uses left!"
                    Case o
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 15 uses left!"
                    Case p
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 14 uses left!"
                    Case q
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 13 uses left!"
                    Case r
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 12 uses left!"
                    Case s
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 11 uses left!"
                    Case t
                        Me.Text = "Geek In A Box - XP                                                                                                               You have 10 uses left!"
                    Case u
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 9 uses left!"
                    Case v
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 8 uses left!"
                    Case w
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 7 uses left!"
                    Case x
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 6 uses left!"
                    Case y
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 5 uses left!"
                    Case z
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 4 uses left!"
                    Case aa
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 3 uses left!"
                    Case bb
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 2 uses left!"
                    Case cc
                        Me.Text = "Geek In A Box - XP                                                                                                                You have 1 uses left!"
                    ' At dd the title reports expiry. Nothing here closes or disables the form;
                    ' from this point Button36 opens the order form.
                    Case dd
                        Me.Text = "Trial period has expired"

                End Select
        End Select
    End Sub
End Class
