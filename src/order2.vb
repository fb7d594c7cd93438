''' <summary>
''' The order screen that Label1 on the main window opens.
''' </summary>
Public Class order2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Order Geek In A Box"
    End Sub
End Class
