''' <summary>
''' The Spider Solitaire window that Button10 on the main window opens.
''' </summary>
Public Class spider
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Spider Solitaire"
    End Sub
End Class
