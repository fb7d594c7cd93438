''' <summary>
''' The registration screen. useagree's "Back to Regestration" button comes back here.
''' </summary>
Public Class serial
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Registration"
    End Sub
End Class
