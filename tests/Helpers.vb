<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: shows a Form1 as the program does, and puts back afterwards the
''' ignoreitems.txt in the program folder (the test host's folder) that a test writes.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly IgnoreFile As String = Path.Combine(Application.StartupPath, "ignoreitems.txt")
    Private ReadOnly savedIgnore As String()
    Protected Form As Form1

    Protected Sub New()
        If IO.File.Exists(IgnoreFile) Then savedIgnore = IO.File.ReadAllLines(IgnoreFile)
        Form = ShowForm()
    End Sub

    Protected Function ShowForm() As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Writes the lines to a new dat file in a fresh temp folder and returns its path.</summary>
    Protected Shared Function WriteDat(ParamArray lines As String()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "test.dat")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    Protected Sub Scan(dat As String)
        Form.txtFilename.Text = dat
        Form.cmdScan.Enabled = True
        Form.cmdScan.PerformClick()
    End Sub

    Protected Shared Function Items(list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>
    ''' Clicks the button while a timer hands the first modal dialog that the click opens to answer.
    ''' A failed check in answer, or a dialog that is still open after it, ends the dialog and fails
    ''' the test instead of hanging it.
    ''' </summary>
    Protected Sub ClickAnswering(button As Button, answer As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim answered As Form = Nothing
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                    If dialog Is Nothing Then Return
                    Try
                        If dialog Is answered Then Throw New Exception("The dialog stayed open after it was answered.")
                        answered = dialog
                        answer(dialog)
                    Catch ex As Exception
                        failure = ex
                        dialog.DialogResult = DialogResult.Abort
                    End Try
                End Sub
            timer.Start()
            button.PerformClick()
        End Using
        If failure IsNot Nothing Then Throw failure
        Assert.NotNull(answered)
    End Sub

    ''' <summary>An answer that clicks the dialog's accept button.</summary>
    Protected Shared Sub Accept(dialog As Form)
        DirectCast(dialog.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>An answer that types text into the dialog's editable box and clicks its accept button.</summary>
    Protected Shared Function Typing(text As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of Control).First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = text
                   Accept(dialog)
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        If savedIgnore IsNot Nothing Then
            IO.File.WriteAllLines(IgnoreFile, savedIgnore)
        Else
            IO.File.Delete(IgnoreFile)
        End If
    End Sub
End Class
