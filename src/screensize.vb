''' <summary>
''' The Screen Size window that Button46 on the main window opens.
''' </summary>
Public Class screensize
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Screen Size"
    End Sub
End Class
