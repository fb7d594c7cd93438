''' <summary>
''' The History window that Button79 on the main window opens.
''' </summary>
Public Class history
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "History"
    End Sub
End Class
