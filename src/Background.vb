''' <summary>
''' The Background window that Button44 on the main window opens.
''' </summary>
Public Class Background
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Background"
    End Sub
End Class
