''' <summary>
''' The Font Size window that Button45 on the main window opens.
''' </summary>
Public Class fontsize
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Font Size"
    End Sub
End Class
