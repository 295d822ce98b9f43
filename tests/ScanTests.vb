''' <summary>
''' Checks that the browse dialog fills the path box and enables Scan. Also checks that a scan lists
''' every game and machine name, counts them, and collects each tag once, with ignored tags kept
''' apart.
''' </summary>
Public Class ScanTests
    Inherits FormTest

    <Fact>
    Sub BrowsePutsChosenPathInBoxAndEnablesScan()
        Dim dat = WriteDat("<game name=""Alpha"">", "</game>")
        ClickAnswering(Form.cmdBrowse, Typing(dat))
        Assert.Equal(dat, Form.txtFilename.Text)
        Assert.True(Form.cmdScan.Enabled)
    End Sub

    <Fact>
    Sub ScanListsGamesCountAndEachTagOnce()
        ' Ignoring (Proto) through the file means it shows only in the ignore list.
        IO.File.WriteAllLines(IgnoreFile, {"(Proto)"})
        Scan(WriteDat("<datafile>",
                      "  <game name=""Alpha (Europe) (Rev 1)"">",
                      "    <rom name=""alpha.bin"" size=""1""/>",
                      "  </game>",
                      "  <machine name=""Beta (USA) (europe)"">",
                      "  </machine>",
                      "  <game name=""Gamma (Beta) (Proto)"">",
                      "  </game>",
                      "</datafile>"))
        Assert.Equal({"""Alpha (Europe) (Rev 1)""", """Beta (USA) (europe)""", """Gamma (Beta) (Proto)"""}, Items(Form.lstGameList))
        Assert.Equal("3", Form.lblGameCount.Text)
        ' (europe) is missing, so tags are deduplicated without regard to case, keeping the
        ' (Europe) spelling.
        Assert.Equal({"(Beta)", "(Europe)", "(Rev 1)", "(USA)"}, Items(Form.lstkeep))
        Assert.Equal({"(Proto)"}, Items(Form.lstignore))
        Assert.True(Form.cmdProcess.Enabled)
    End Sub
End Class
