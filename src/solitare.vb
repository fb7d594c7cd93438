''' <summary>
''' The Solitaire window that Button9 on the main window opens.
''' </summary>
Public Class solitare
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Solitaire"
    End Sub
End Class
