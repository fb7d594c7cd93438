''' <summary>
''' The Mouse window that Button57 on the main window opens.
''' </summary>
Public Class mouse
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Mouse"
    End Sub
End Class
