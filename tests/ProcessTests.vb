Public Class ProcessTests
    Inherits FormTest

    <Fact>
    Sub ProcessWritesFilteredDatAndReprocessingReplacesIt()
        Dim dat = WriteDat("<datafile>",
                           "  <header>Games (USA)</header>",
                           "  <game name=""Alpha (USA)"">",
                           "    <rom name=""alpha.bin""/>",
                           "  </game>",
                           "  <game name=""Beta (Europe)"">",
                           "    <rom name=""beta.bin""/>",
                           "  </game>",
                           "  <machine name=""Gamma (USA) (En,Fr)"">",
                           "    <rom name=""gamma.bin""/>",
                           "  </machine>",
                           "</datafile>")
        Scan(dat)
        Form.lstfilterout.Items.Add("(usa)")
        Form.lstOverrides.Items.Add("(En,")
        ClickAnswering(Form.cmdProcess, AddressOf Accept)
        Dim filtered = dat & ".filtered.dat"
        Assert.Equal({"<datafile>",
                      "  <header>Games (USA)</header>",
                      "  <game name=""Beta (Europe)"">",
                      "    <rom name=""beta.bin""/>",
                      "  </game>",
                      "  <machine name=""Gamma (USA) (En,Fr)"">",
                      "    <rom name=""gamma.bin""/>",
                      "  </machine>",
                      "</datafile>"}, IO.File.ReadAllLines(filtered))
        Assert.Equal(filtered, Form.txtFilename.Text)
        Assert.Equal({"""Beta (Europe)""", """Gamma (USA) (En,Fr)"""}, Items(Form.lstGameList))

        Form.lstfilterout.Items.Add("(Europe)")
        ClickAnswering(Form.cmdProcess, AddressOf Accept)
        Assert.Equal(filtered, Form.txtFilename.Text)
        Assert.Equal({"""Gamma (USA) (En,Fr)"""}, Items(Form.lstGameList))
        Assert.Equal(9 - 3, IO.File.ReadAllLines(filtered).Length)
        Assert.False(IO.File.Exists(filtered & ".filtered.dat"))
    End Sub
End Class
