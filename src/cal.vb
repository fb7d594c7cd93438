''' <summary>
''' The Calculator window that Button78 on the main window opens.
''' </summary>
Public Class cal
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Calculator"
    End Sub
End Class
