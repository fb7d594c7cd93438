''' <summary>
''' The Volume window that Button5 on the main window opens.
''' </summary>
Public Class volume
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Volume"
    End Sub
End Class
