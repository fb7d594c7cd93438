''' <summary>
''' Clicking Button1 shows a new serial window, then hides this form without closing it.
''' </summary>
Public Class useagree

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim registration = New serial()
        registration.Show()
        Me.Hide()
    End Sub
End Class
