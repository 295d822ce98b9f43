Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Dat_Filter.Form1
        End Sub
    End Class
End Namespace
