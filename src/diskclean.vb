''' <summary>
''' The Disk Cleanup window that Button49 on the main window opens.
''' </summary>
Public Class diskclean
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Disk Cleanup"
    End Sub
End Class
