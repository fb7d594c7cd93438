''' <summary>
''' The E-mail window that Button42 on the main window opens.
''' </summary>
Public Class email
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "E-mail"
    End Sub
End Class
