''' <summary>
''' The Home Page window that Button97 on the main window opens.
''' </summary>
Public Class homepage
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Home Page"
    End Sub
End Class
