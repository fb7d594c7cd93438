''' <summary>
''' The Movie Maker window that Button3 on the main window opens.
''' </summary>
Public Class movmak
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Movie Maker"
    End Sub
End Class
