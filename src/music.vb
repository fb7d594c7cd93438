''' <summary>
''' The Music window that Button38 on the main window opens.
''' </summary>
Public Class music
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Music"
    End Sub
End Class
