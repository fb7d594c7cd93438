''' <summary>
''' The Sound window that Button80 on the main window opens.
''' </summary>
Public Class sound
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Sound"
    End Sub
End Class
