''' <summary>
''' The Accessibility window that Button41 on the main window opens.
''' </summary>
Public Class setacc
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Accessibility"
    End Sub
End Class
