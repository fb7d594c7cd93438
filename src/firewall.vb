''' <summary>
''' The Firewall window that Button58 on the main window opens.
''' </summary>
Public Class firewall
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Firewall"
    End Sub
End Class
