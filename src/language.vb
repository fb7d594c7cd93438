''' <summary>
''' The Language window that Button56 on the main window opens.
''' </summary>
Public Class language
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Language"
    End Sub
End Class
