' Counts uses of two buttons with a text counter kept in the registry value timesrun under
' HKLM\Software\geb1, and switches to another form once the count reaches its last step. Each
' click handler reads the counter and finds the case whose field holds the same string. It then
' writes the next field's string, opens its own form and hides this one. The string fields a
' through dd form the ladder "1" to "30" that the cases walk, and both handlers share one counter,
' so clicks on either button advance it together. Minimizing the window hides it and shows a tray
' icon instead.
Imports Microsoft.Win32

Imports System.Security.Cryptography


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tray icon that OnResize makes visible, with its tooltip text, when the window is minimized.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon


    ''' <summary>
    ''' Has no initializer, so it starts as Nothing. GetValue also returns Nothing while timesrun
    ''' does not exist yet, and that is the state the first case of each Select compares against.
    ''' </summary>
    Public a1 As String
    ''' <summary>
    ''' Counter steps: each field holds the next number as text, from a "1" to dd "30". Each case
    ''' writes the field after the one it matched, so the cases walk this list one step per click.
    ''' </summary>
    Public a As String = "1"
    Public b As String = "2"
    Public c As String = "3"
    Public d As String = "4"
    Public ee As String = "5"
    Public ff As String = "6"
    Public g As String = "7"
    Public h As String = "8"
    Public i As String = "9"
    Public j As String = "10"
    Public k As String = "11"
    Public l As String = "12"
    Public m As String = "13"
    Public n As String = "14"
    Public o As String = "15"
    Public p As String = "16"
    Public q As String = "17"
    Public r As String = "18"
    Public s As String = "19"
    Public t As String = "20"
    Public u As String = "21"
    Public v As String = "22"
    Public w As String = "23"
    Public x As String = "24"
    Public y As String = "25"
    Public z As String = "26"
    Public aa As String = "27"
    Public bb As String = "28"
    Public cc As String = "29"
    Public dd As String = "30"
    

    ''' <summary>
    ''' Calls the base first so the normal resize handling still runs, then acts only on the
    ''' minimized state. Any other window state falls through the Select with no action.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)

        'check to see if form state 
        'has been set to "Minimized"
        Select Case WindowState
            Case FormWindowState.Minimized
                ' Hiding takes the window off the taskbar, so the tray icon made visible next
                ' stands in for it.
                Me.Hide()
                NotifyIcon1.Visible = True
                NotifyIcon1.Text = "Geek In A Box"
        End Select

    End Sub

#Region "change the background"
    ''' <summary>
    ''' Advances the shared counter by one step and opens the background form. Once the counter
    ''' reads "30", it opens the order form instead.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        ' Both this form and the order form below are created on every click, though only one of
        ' them is shown.
        Dim background_form As New Background
        Dim sourceKey As RegistryKey
        Dim softwareKey As RegistryKey
        Dim numbers As New order
        ' Opened writable because SetValue below writes into a key beneath it, which needs write
        ' access to the machine hive.
        sourceKey = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey opens geb1 if it already exists, so repeated clicks keep reading the same
        ' counter rather than starting over.
        softwareKey = sourceKey.CreateSubKey("geb1")
        ' Creates a subkey named timesrun. It is separate from the value of the same name that the
        ' Select reads and writes.
        softwareKey.CreateSubKey("timesrun")
        ' The value read is compared with each case's string in order, and the first match wins.
        ' Example: a stored "5" skips the cases for "1" to "4", matches ee, writes ff ("6") and
        ' opens the background form. A value not on the ladder, such as "31", matches no case, and
        ' the click does nothing.
        Select Case softwareKey.GetValue("timesrun")
            ' Matches when the value has never been written, since both sides are Nothing, and
            ' starts the count at "1".
            Case a1
                softwareKey.SetValue("timesrun", Me.a)
                background_form.Show()
                Me.Hide()
            Case a
                softwareKey.SetValue("timesrun", Me.b)
                background_form.Show()
                Me.Hide()
            Case b
                softwareKey.SetValue("timesrun", Me.c)
                background_form.Show()
                Me.Hide()
            Case c
                softwareKey.SetValue("timesrun", Me.d)
                background_form.Show()
                Me.Hide()
            Case d
                softwareKey.SetValue("timesrun", Me.ee)
                background_form.Show()
                Me.Hide()
            Case ee
                softwareKey.SetValue("timesrun", Me.ff)
                background_form.Show()
                Me.Hide()
            Case ff
                softwareKey.SetValue("timesrun", Me.g)
                background_form.Show()
                Me.Hide()
            Case g
                softwareKey.SetValue("timesrun", Me.h)
                background_form.Show()
                Me.Hide()
            Case h
                softwareKey.SetValue("timesrun", Me.i)
                background_form.Show()
                Me.Hide()
            Case i
                softwareKey.SetValue("timesrun", Me.j)
                background_form.Show()
                Me.Hide()

            Case j
                softwareKey.SetValue("timesrun", Me.k)
                background_form.Show()
                Me.Hide()


            Case k
                softwareKey.SetValue("timesrun", Me.l)
                background_form.Show()
                Me.Hide()

            Case l
                softwareKey.SetValue("timesrun", Me.m)
                background_form.Show()
                Me.Hide()

            Case m
                softwareKey.SetValue("timesrun", Me.n)
                background_form.Show()
                Me.Hide()

            Case n
                softwareKey.SetValue("timesrun", Me.o)
                background_form.Show()
                Me.Hide()

            Case o
                softwareKey.SetValue("timesrun", Me.p)
                background_form.Show()
                Me.Hide()

            Case p
                softwareKey.SetValue("timesrun", Me.q)

                background_form.Show()
                Me.Hide()

            Case q
                softwareKey.SetValue("timesrun", Me.r)

                background_form.Show()
                Me.Hide()

            Case r
                softwareKey.SetValue("timesrun", Me.s)
                background_form.Show()
                Me.Hide()

            Case s
                softwareKey.SetValue("timesrun", Me.t)
                background_form.Show()
                Me.Hide()

            Case t
                softwareKey.SetValue("timesrun", Me.u)
                background_form.Show()
                Me.Hide()

            Case u
                softwareKey.SetValue("timesrun", Me.v)
                background_form.Show()
                Me.Hide()

            Case v
                softwareKey.SetValue("timesrun", Me.w)
                background_form.Show()
                Me.Hide()

            Case w
                softwareKey.SetValue("timesrun", Me.x)
                background_form.Show()
                Me.Hide()

            Case x
                softwareKey.SetValue("timesrun", Me.y)
                background_form.Show()
                Me.Hide()

            Case y
                softwareKey.SetValue("timesrun", Me.z)
                background_form.Show()
                Me.Hide()

            Case z
                softwareKey.SetValue("timesrun", Me.aa)
                background_form.Show()
                Me.Hide()

            Case aa
                softwareKey.SetValue("timesrun", Me.bb)
                background_form.Show()
                Me.Hide()

            Case bb
                softwareKey.SetValue("timesrun", Me.cc)
                background_form.Show()
                Me.Hide()

            Case cc
                softwareKey.SetValue("timesrun", Me.dd)
                background_form.Show()
                Me.Hide()

            ' The last step writes nothing, so the value stays "30". Every later click from either
            ' button lands here and shows the order form.
            Case dd
                numbers.Show()
                Me.Hide()
        End Select
    End Sub

#End Region


#Region "change the font size"
    ''' <summary>
    ''' Walks the same geb1 timesrun counter as the background handler, but opens the font size form
    ''' for each step below "30".
    ''' </summary>
    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        Dim sizer As New fontsize
        Dim sourceKey As RegistryKey
        Dim softwareKey As RegistryKey
        Dim numbers As New order
        sourceKey = Registry.LocalMachine.OpenSubKey("Software", True)
        softwareKey = sourceKey.CreateSubKey("geb1")
        softwareKey.CreateSubKey("timesrun")
        ' Reads the value the other button writes. Example: after ten background clicks this reads
        ' "10", matches case j and writes "11".
        Select Case softwareKey.GetValue("timesrun")
            Case a1
                softwareKey.SetValue("timesrun", Me.a)
                sizer.Show()
                Me.Hide()
            Case a
                softwareKey.SetValue("timesrun", Me.b)
                sizer.Show()
                Me.Hide()
            Case b
                softwareKey.SetValue("timesrun", Me.c)
                sizer.Show()
                Me.Hide()
            Case c
                softwareKey.SetValue("timesrun", Me.d)
                sizer.Show()
                Me.Hide()
            Case d
                softwareKey.SetValue("timesrun", Me.ee)
                sizer.Show()
                Me.Hide()
            Case ee
                softwareKey.SetValue("timesrun", Me.ff)
                sizer.Show()
                Me.Hide()
            Case ff
                softwareKey.SetValue("timesrun", Me.g)
                sizer.Show()
                Me.Hide()
            Case g
                softwareKey.SetValue("timesrun", Me.h)
                sizer.Show()
                Me.Hide()
            Case h
                softwareKey.SetValue("timesrun", Me.i)
                sizer.Show()
                Me.Hide()
            Case i
                softwareKey.SetValue("timesrun", Me.j)
                sizer.Show()
                Me.Hide()

            Case j
                softwareKey.SetValue("timesrun", Me.k)
                sizer.Show()
                Me.Hide()


            Case k
                softwareKey.SetValue("timesrun", Me.l)
                sizer.Show()
                Me.Hide()

            Case l
                softwareKey.SetValue("timesrun", Me.m)
                sizer.Show()
                Me.Hide()

            Case m
                softwareKey.SetValue("timesrun", Me.n)
                sizer.Show()
                Me.Hide()

            Case n
                softwareKey.SetValue("timesrun", Me.o)
                sizer.Show()
                Me.Hide()

            Case o
                softwareKey.SetValue("timesrun", Me.p)
                sizer.Show()
                Me.Hide()

            Case p
                softwareKey.SetValue("timesrun", Me.q)

                sizer.Show()
                Me.Hide()

            Case q
                softwareKey.SetValue("timesrun", Me.r)

                sizer.Show()
                Me.Hide()

            Case r
                softwareKey.SetValue("timesrun", Me.s)
                sizer.Show()
                Me.Hide()

            Case s
                softwareKey.SetValue("timesrun", Me.t)
                sizer.Show()
                Me.Hide()

            Case t
                softwareKey.SetValue("timesrun", Me.u)
                sizer.Show()
                Me.Hide()

            Case u
                softwareKey.SetValue("timesrun", Me.v)
                sizer.Show()
                Me.Hide()

            Case v
                softwareKey.SetValue("timesrun", Me.w)
                sizer.Show()
                Me.Hide()

            Case w
                softwareKey.SetValue("timesrun", Me.x)
                sizer.Show()
                Me.Hide()

            Case x
                softwareKey.SetValue("timesrun", Me.y)
                sizer.Show()
                Me.Hide()

            Case y
                softwareKey.SetValue("timesrun", Me.z)
                sizer.Show()
                Me.Hide()

            Case z
                softwareKey.SetValue("timesrun", Me.aa)
                sizer.Show()
                Me.Hide()

            Case aa
                softwareKey.SetValue("timesrun", Me.bb)
                sizer.Show()
                Me.Hide()

            Case bb
                softwareKey.SetValue("timesrun", Me.cc)
                sizer.Show()
                Me.Hide()

            Case cc
                softwareKey.SetValue("timesrun", Me.dd)
                sizer.Show()
                Me.Hide()

            ' Shared end point with the background handler: once either button has brought the
            ' count to "30", this button also only shows the order form.
            Case dd
                numbers.Show()
                Me.Hide()
        End Select
    End Sub

#End Region


End Class
