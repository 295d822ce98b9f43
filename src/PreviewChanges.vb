Public Class PreviewChanges
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Hides instead of closing; the caller disposes the form once ShowDialog returns.
        Me.Hide()

    End Sub
End Class
