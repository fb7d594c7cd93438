''' <summary>
''' The Remove Programs window that Button39 on the main window opens.
''' </summary>
Public Class rempro
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Remove Programs"
    End Sub
End Class
