''' <summary>
''' The order screen that Label1 on the main window opens. Its button leads on to registration.
''' </summary>
Public Class order2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "Order Geek In A Box"
        Button1.Size = New System.Drawing.Size(150, 32)
        Button1.Text = "Registration"
        Me.Controls.Add(Button1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim registration As New serial()
        registration.Show()
        Me.Hide()
    End Sub
End Class
