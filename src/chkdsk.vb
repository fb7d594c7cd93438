''' <summary>
''' The Check Disk window that Button36 on the main window opens.
''' </summary>
Public Class chkdsk
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Check Disk"
    End Sub
End Class
