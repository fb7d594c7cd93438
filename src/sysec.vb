''' <summary>
''' The System Security window that Button77 on the main window opens.
''' </summary>
Public Class sysec
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "System Security"
    End Sub
End Class
