''' <summary>
''' Moves selected tags between the keep list and the filter and override lists and back. It also
''' adds a typed filter through the dialog that the misc-filter button opens. The expected arrays
''' show each list kept in alphabetical order after every move.
''' </summary>
Public Class ListTests
    Inherits FormTest

    ''' <summary>
    ''' Selects each tag by its exact text; a tag that is not in the list gives index -1, and
    ''' SetSelected then throws.
    ''' </summary>
    Private Sub SelectTags(list As ListBox, ParamArray tags As String())
        For Each tag In tags
            list.SetSelected(list.FindStringExact(tag), True)
        Next
    End Sub

    <Fact>
    Sub SelectedTagsMoveToFilterAndOverridesAndBack()
        ' One game with four tags puts all four in the keep list.
        Scan(WriteDat("<game name=""Alpha (USA) (Europe) (Japan) (Rev 1)"">", "</game>"))
        SelectTags(Form.lstkeep, "(USA)", "(Japan)")
        Form.cmdAddToFilter.PerformClick()
        Assert.Equal({"(Japan)", "(USA)"}, Items(Form.lstfilterout))
        Assert.Equal({"(Europe)", "(Rev 1)"}, Items(Form.lstkeep))

        SelectTags(Form.lstkeep, "(Rev 1)", "(Europe)")
        Form.cmdAddToOverides.PerformClick()
        Assert.Equal({"(Europe)", "(Rev 1)"}, Items(Form.lstOverrides))
        Assert.Empty(Items(Form.lstkeep))

        SelectTags(Form.lstfilterout, "(USA)")
        Form.cmdRemoveFromFilter.PerformClick()
        SelectTags(Form.lstOverrides, "(Europe)", "(Rev 1)")
        Form.cmdRemoveFromOverrides.PerformClick()
        Assert.Equal({"(Japan)"}, Items(Form.lstfilterout))
        Assert.Empty(Items(Form.lstOverrides))
        Assert.Equal({"(Europe)", "(Rev 1)", "(USA)"}, Items(Form.lstkeep))
    End Sub

    <Fact>
    Sub MiscFilterAddsTypedTextButNotABlankEntry()
        Form.txtFilename.Text = WriteDat("<game name=""Alpha"">", "</game>")
        ClickAnswering(Form.cmdAddFilter, Typing("Proto"))
        ' A blank answer must leave the filter list as it was.
        ClickAnswering(Form.cmdAddFilter, Typing(""))
        Assert.Equal({"Proto"}, Items(Form.lstfilterout))
    End Sub
End Class
