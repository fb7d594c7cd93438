''' <summary>
''' The order screen that every tool button opens once the trial uses are spent.
''' </summary>
Public Class order
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Order Geek In A Box"
    End Sub
End Class
