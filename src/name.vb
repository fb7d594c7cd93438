''' <summary>
''' The Computer Name window that Button37 on the main window opens.
''' </summary>
Public Class name
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Computer Name"
    End Sub
End Class
