''' <summary>
''' The Windows Tour window that Button75 on the main window opens.
''' </summary>
Public Class tour
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Windows Tour"
    End Sub
End Class
