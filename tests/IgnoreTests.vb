''' <summary>
''' Moves a tag to the ignore list and checks that it stays out of the keep list on a rescan, shows
''' in a newly shown form, and leaves the file when it is removed.
''' </summary>
Public Class IgnoreTests
    Inherits FormTest

    <Fact>
    Sub IgnoredTagIsKeptInFileForLaterScansAndStarts()
        ' Starting with no ignore file means the only ignored tag is the one added here.
        IO.File.Delete(IgnoreFile)
        Dim dat = WriteDat("<game name=""Alpha (USA) (Rev 1)"">", "</game>")
        Scan(dat)
        Form.lstkeep.SelectedItem = "(USA)"
        Form.cmdAddToIgnore.PerformClick()
        Scan(dat)
        Assert.Equal({"(USA)"}, Items(Form.lstignore))
        Assert.Equal({"(Rev 1)"}, Items(Form.lstkeep))

        Dim restarted = ShowForm()
        Assert.Equal({"(USA)"}, Items(restarted.lstignore))
        restarted.Close()

        Form.lstignore.SelectedItem = "(USA)"
        Form.cmdRemoveFromIgnore.PerformClick()
        Assert.Empty(IO.File.ReadAllLines(IgnoreFile))
    End Sub
End Class
