''' <summary>
''' The Joystick window that Button35 on the main window opens.
''' </summary>
Public Class joystick
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Joystick"
    End Sub
End Class
