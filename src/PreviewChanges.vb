Public Class PreviewChanges
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Hides instead of closing, so the form and its filled lists stay alive.
        Me.Hide()

    End Sub
End Class
