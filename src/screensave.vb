''' <summary>
''' The Screen Saver window that Button4 on the main window opens.
''' </summary>
Public Class screensave
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Screen Saver"
    End Sub
End Class
