''' <summary>
''' The Power Options window that Button31 on the main window opens.
''' </summary>
Public Class pow
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Power Options"
    End Sub
End Class
