''' <summary>
''' The Add User window that Button2 on the main window opens.
''' </summary>
Public Class adduser
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Add User"
    End Sub
End Class
