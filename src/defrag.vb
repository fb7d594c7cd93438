''' <summary>
''' The Defragment window that Button99 on the main window opens.
''' </summary>
Public Class defrag
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Defragment"
    End Sub
End Class
