''' <summary>
''' The System Restore window that Button1 on the main window opens.
''' </summary>
Public Class restore
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "System Restore"
    End Sub
End Class
