''' <summary>
''' The Clock window that Button47 on the main window opens.
''' </summary>
Public Class clock
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Clock"
    End Sub
End Class
