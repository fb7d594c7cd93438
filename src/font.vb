''' <summary>
''' The Fonts window that Button96 on the main window opens.
''' </summary>
Public Class font
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Fonts"
    End Sub
End Class
