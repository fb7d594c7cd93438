''' <summary>
''' The Password window that Button98 on the main window opens.
''' </summary>
Public Class password
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Password"
    End Sub
End Class
