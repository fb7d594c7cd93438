''' <summary>
''' The registration screen. Its button opens the licence agreement, useagree, whose "Back to
''' Regestration" button comes back here.
''' </summary>
Public Class serial
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "Registration"
        Button1.Size = New System.Drawing.Size(150, 32)
        Button1.Text = "Licence Agreement"
        Me.Controls.Add(Button1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim agreement As New useagree()
        agreement.Show()
        Me.Hide()
    End Sub
End Class
