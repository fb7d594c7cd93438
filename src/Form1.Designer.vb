<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Button77 As System.Windows.Forms.Button
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.Button96 = New System.Windows.Forms.Button()
        Me.Button97 = New System.Windows.Forms.Button()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "System Restore"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(172, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(150, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Add User"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(332, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(150, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Movie Maker"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(492, 12)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(150, 32)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Screen Saver"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(652, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(150, 32)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Volume"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(812, 12)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(150, 32)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Pinball"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(12, 54)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(150, 32)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Hearts"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(172, 54)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(150, 32)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Minesweeper"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(332, 54)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(150, 32)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Solitaire"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(492, 54)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(150, 32)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Spider Solitaire"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(652, 54)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(150, 32)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Internet Options"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(812, 54)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(150, 32)
        Me.Button31.TabIndex = 11
        Me.Button31.Text = "Power Options"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(12, 96)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(150, 32)
        Me.Button33.TabIndex = 12
        Me.Button33.Text = "Display"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(172, 96)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(150, 32)
        Me.Button35.TabIndex = 13
        Me.Button35.Text = "Joystick"
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(332, 96)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(150, 32)
        Me.Button36.TabIndex = 14
        Me.Button36.Text = "Check Disk"
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(492, 96)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(150, 32)
        Me.Button37.TabIndex = 15
        Me.Button37.Text = "Computer Name"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(652, 96)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(150, 32)
        Me.Button38.TabIndex = 16
        Me.Button38.Text = "Music"
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(812, 96)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(150, 32)
        Me.Button39.TabIndex = 17
        Me.Button39.Text = "Remove Programs"
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(12, 138)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(150, 32)
        Me.Button41.TabIndex = 18
        Me.Button41.Text = "Accessibility"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(172, 138)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(150, 32)
        Me.Button42.TabIndex = 19
        Me.Button42.Text = "E-mail"
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(332, 138)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(150, 32)
        Me.Button43.TabIndex = 20
        Me.Button43.Text = "Network"
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(492, 138)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(150, 32)
        Me.Button44.TabIndex = 21
        Me.Button44.Text = "Background"
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(652, 138)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(150, 32)
        Me.Button45.TabIndex = 22
        Me.Button45.Text = "Font Size"
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(812, 138)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(150, 32)
        Me.Button46.TabIndex = 23
        Me.Button46.Text = "Screen Size"
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(12, 180)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(150, 32)
        Me.Button47.TabIndex = 24
        Me.Button47.Text = "Clock"
        '
        'Button48
        '
        Me.Button48.Location = New System.Drawing.Point(172, 180)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(150, 32)
        Me.Button48.TabIndex = 25
        Me.Button48.Text = "Color Scheme"
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(332, 180)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(150, 32)
        Me.Button49.TabIndex = 26
        Me.Button49.Text = "Disk Cleanup"
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(492, 180)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(150, 32)
        Me.Button50.TabIndex = 27
        Me.Button50.Text = "Sleep"
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(652, 180)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(150, 32)
        Me.Button56.TabIndex = 28
        Me.Button56.Text = "Language"
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(812, 180)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(150, 32)
        Me.Button57.TabIndex = 29
        Me.Button57.Text = "Mouse"
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(12, 222)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(150, 32)
        Me.Button58.TabIndex = 30
        Me.Button58.Text = "Firewall"
        '
        'Button75
        '
        Me.Button75.Location = New System.Drawing.Point(172, 222)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(150, 32)
        Me.Button75.TabIndex = 31
        Me.Button75.Text = "Windows Tour"
        '
        'Button76
        '
        Me.Button76.Location = New System.Drawing.Point(332, 222)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(150, 32)
        Me.Button76.TabIndex = 32
        Me.Button76.Text = "Internet Security"
        '
        'Button77
        '
        Me.Button77.Location = New System.Drawing.Point(492, 222)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(150, 32)
        Me.Button77.TabIndex = 33
        Me.Button77.Text = "System Security"
        '
        'Button78
        '
        Me.Button78.Location = New System.Drawing.Point(652, 222)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(150, 32)
        Me.Button78.TabIndex = 34
        Me.Button78.Text = "Calculator"
        '
        'Button79
        '
        Me.Button79.Location = New System.Drawing.Point(812, 222)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(150, 32)
        Me.Button79.TabIndex = 35
        Me.Button79.Text = "History"
        '
        'Button80
        '
        Me.Button80.Location = New System.Drawing.Point(12, 264)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(150, 32)
        Me.Button80.TabIndex = 36
        Me.Button80.Text = "Sound"
        '
        'Button96
        '
        Me.Button96.Location = New System.Drawing.Point(172, 264)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(150, 32)
        Me.Button96.TabIndex = 37
        Me.Button96.Text = "Fonts"
        '
        'Button97
        '
        Me.Button97.Location = New System.Drawing.Point(332, 264)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(150, 32)
        Me.Button97.TabIndex = 38
        Me.Button97.Text = "Home Page"
        '
        'Button98
        '
        Me.Button98.Location = New System.Drawing.Point(492, 264)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(150, 32)
        Me.Button98.TabIndex = 39
        Me.Button98.Text = "Password"
        '
        'Button99
        '
        Me.Button99.Location = New System.Drawing.Point(652, 264)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(150, 32)
        Me.Button99.TabIndex = 40
        Me.Button99.Text = "Defragment"
        '
        'Button74
        '
        Me.Button74.Location = New System.Drawing.Point(812, 264)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(150, 32)
        Me.Button74.TabIndex = 41
        Me.Button74.Text = "Exit"
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(310, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Order the full version of Geek In A Box"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon1.Icon = System.Drawing.SystemIcons.Application
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Restore"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Exit"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(974, 344)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button46)
        Me.Controls.Add(Me.Button47)
        Me.Controls.Add(Me.Button48)
        Me.Controls.Add(Me.Button49)
        Me.Controls.Add(Me.Button50)
        Me.Controls.Add(Me.Button56)
        Me.Controls.Add(Me.Button57)
        Me.Controls.Add(Me.Button58)
        Me.Controls.Add(Me.Button75)
        Me.Controls.Add(Me.Button76)
        Me.Controls.Add(Me.Button77)
        Me.Controls.Add(Me.Button78)
        Me.Controls.Add(Me.Button79)
        Me.Controls.Add(Me.Button80)
        Me.Controls.Add(Me.Button96)
        Me.Controls.Add(Me.Button97)
        Me.Controls.Add(Me.Button98)
        Me.Controls.Add(Me.Button99)
        Me.Controls.Add(Me.Button74)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Geek In A Box - XP"
        Me.ResumeLayout(False)

    End Sub

End Class
