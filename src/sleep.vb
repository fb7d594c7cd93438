''' <summary>
''' The Sleep window that Button50 on the main window opens.
''' </summary>
Public Class sleep
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Sleep"
    End Sub
End Class
