''' <summary>
''' The Pinball window that Button6 on the main window opens.
''' </summary>
Public Class pinball
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Pinball"
    End Sub
End Class
