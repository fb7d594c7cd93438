''' <summary>
''' The Internet Security window that Button76 on the main window opens.
''' </summary>
Public Class isec
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Internet Security"
    End Sub
End Class
