''' <summary>
''' The Minesweeper window that Button8 on the main window opens.
''' </summary>
Public Class mine
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Minesweeper"
    End Sub
End Class
