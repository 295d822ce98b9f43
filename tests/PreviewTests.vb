''' <summary>
''' Scans a three-entry dat, filters out (USA) and overrides (En,. It then checks the preview
''' dialog's source, filtered and remaining lists and their counts, and that after the dialog closes
''' the main form is idle and enabled.
''' </summary>
Public Class PreviewTests
    Inherits FormTest

    <Fact>
    Sub PreviewListsFilteredAndRemainingGamesAndOkReturns()
        Scan(WriteDat("<datafile>",
                      "  <header>Games (USA)</header>",
                      "  <game name=""Alpha (USA)"">",
                      "  </game>",
                      "  <game name=""Beta (Europe)"">",
                      "  </game>",
                      "  <machine name=""Gamma (USA) (En,Fr)"">",
                      "  </machine>",
                      "</datafile>"))
        Form.lstfilterout.Items.Add("(USA)")
        ' Gamma carries both (USA) and (En,. It ends up among the remaining games, so the override
        ' wins over the filter.
        Form.lstOverrides.Items.Add("(En,")
        ClickAnswering(Form.cmdPreview,
            Sub(dialog)
                Dim preview = DirectCast(dialog, PreviewChanges)
                Assert.Equal({"""Alpha (USA)""", """Beta (Europe)""", """Gamma (USA) (En,Fr)"""}, Items(preview.lstSource))
                Assert.Equal({"""Alpha (USA)"""}, Items(preview.lstFiltered))
                Assert.Equal({"""Beta (Europe)""", """Gamma (USA) (En,Fr)"""}, Items(preview.lstRemaining))
                Assert.Equal({"3", "1", "2"}, {preview.lblsourcecount.Text, preview.lblfilteredcount.Text, preview.lblRemainingCount.Text})
                ' The dialog must close on this click, or ClickAnswering fails the test.
                preview.Button1.PerformClick()
            End Sub)
        Assert.Equal("Idle", Form.ToolStripStatusLabel1.Text)
        Assert.True(Form.Enabled)
    End Sub
End Class
