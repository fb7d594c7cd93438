''' <summary>
''' The Network window that Button43 on the main window opens.
''' </summary>
Public Class network
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Network"
    End Sub
End Class
