''' <summary>
''' The Color Scheme window that Button48 on the main window opens.
''' </summary>
Public Class colsch
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Color Scheme"
    End Sub
End Class
