''' <summary>
''' The Internet Options window that Button11 on the main window opens.
''' </summary>
Public Class internet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Internet Options"
    End Sub
End Class
