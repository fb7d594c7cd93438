''' <summary>
''' The Hearts window that Button7 on the main window opens.
''' </summary>
Public Class hearts
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Hearts"
    End Sub
End Class
