''' <summary>
''' Processes a dat twice with the confirmation accepted, checking the written .filtered.dat file,
''' the path box and the game list each time. The second run reads the already filtered file, so it
''' shows that reprocessing overwrites that file instead of adding a second suffix.
''' </summary>
Public Class ProcessTests
    Inherits FormTest

    <Fact>
    Sub ProcessWritesFilteredDatAndReprocessingReplacesIt()
        Dim lines = {"<datafile>",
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
                      "</datafile>"}
        Dim dat = WriteDat(lines)
        Scan(dat)
        ' The lowercase (usa) still drops Alpha (USA), so filter matching ignores case, while the
        ' (En, override keeps Gamma.
        Form.lstfilterout.Items.Add("(usa)")
        Form.lstOverrides.Items.Add("(En,")
        ClickAnswering(Form.cmdProcess, AddressOf Accept)
        Dim filtered = dat & ".filtered.dat"
        ' Alpha's entry is dropped; every other line stays.
        Assert.Equal(lines.Take(2).Concat(lines.Skip(5)), IO.File.ReadAllLines(filtered))
        Assert.Equal(filtered, Form.txtFilename.Text)
        Assert.Equal({"""Beta (Europe)""", """Gamma (USA) (En,Fr)"""}, Items(Form.lstGameList))

        Form.lstfilterout.Items.Add("(Europe)")
        ClickAnswering(Form.cmdProcess, AddressOf Accept)
        Assert.Equal(filtered, Form.txtFilename.Text)
        Assert.Equal({"""Gamma (USA) (En,Fr)"""}, Items(Form.lstGameList))
        ' Skip(8) removes the Alpha and Beta blocks at indices 2 to 7, keeping the header and
        ' everything from Gamma on.
        Assert.Equal(lines.Take(2).Concat(lines.Skip(8)), IO.File.ReadAllLines(filtered))
        Assert.False(IO.File.Exists(filtered & ".filtered.dat"))
    End Sub
End Class
