''' <summary>
''' The Display window that Button33 on the main window opens.
''' </summary>
Public Class display
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Display"
    End Sub
End Class
