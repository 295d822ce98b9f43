''' <summary>
''' Filters a dat file of game or machine entries by keywords taken from the file itself. Scanning
''' reads the chosen file line by line, lists each entry name from its opening tag, and collects
''' every parenthesised text on those tag lines as a candidate keyword, skipping terms in the ignore
''' list. The user moves keywords between the keep, filter, override and ignore lists, and only the
''' ignore list is saved, to ignoreitems.txt beside the executable. Preview and Process apply one
''' rule to each opening tag line: Preview sorts the names into a dialog, Process writes kept
''' entries and all non-entry lines to a ".filtered.dat" file and then re-scans it.
''' </summary>
Public Class Form1
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loaded at startup so that the first scan's checkword calls already skip ignored terms.
        load_ignore_items()
    End Sub

    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        ' The dialog result is not checked; only an empty FileName leaves the text box and the
        ' Scan button unchanged.
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            txtFilename.Text = OpenFileDialog1.FileName
            cmdScan.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each line of the file becomes one item, blank lines and duplicates included; if the file is
    ''' missing the list simply stays empty.
    ''' </summary>
    Sub load_ignore_items()
        'Load in list of terms to ignore
        lstignore.Items.Clear()
        If FileIO.FileSystem.FileExists(IO.Path.Combine(Application.StartupPath, "ignoreitems.txt")) Then
            Dim filein = FileIO.FileSystem.OpenTextFileReader(IO.Path.Combine(Application.StartupPath, "ignoreitems.txt"))
            While filein.EndOfStream = False
                Dim entry As String = filein.ReadLine
                lstignore.Items.Add(entry)
            End While
            filein.Close()
            lstignore.Sorted = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every list from the current file, so it runs both from the Scan button and after
    ''' Process.
    ''' </summary>
    Private Sub scan_dat()
        ToolStripStatusLabel1.Text = "Scanning Dat file"
        ToolStripProgressBar1.Value = 0
        ' Lets the status label and reset progress bar repaint before the long read starts.
        Application.DoEvents()

        'prepare
        cmdProcess.Enabled = False

        ' Reload lists
        lstkeep.Items.Clear()
        ' Chosen filters and overrides are discarded on every scan, including the re-scan after
        ' processing.
        lstfilterout.Items.Clear()
        lstOverrides.Items.Clear()
        lstignore.Items.Clear()
        ' The ignore list is reloaded from ignoreitems.txt, which every move into or out of it
        ' writes.
        load_ignore_items()

        'clear and populate list of games

        lstGameList.Items.Clear()

        'Read Dat file and generate list of keywords
        If txtFilename.Text <> "" Then

            ' If the path does not exist, the lists stay cleared, Process stays disabled and the
            ' status keeps saying "Scanning Dat file".
            If FileIO.FileSystem.FileExists(txtFilename.Text) Then
                Dim datline As String
                Dim filein = FileIO.FileSystem.OpenTextFileReader(txtFilename.Text)
                While filein.EndOfStream = False
                    datline = filein.ReadLine
                    ' InStr gives a position, so any match is non-zero and counts as True; this
                    ' test is case-sensitive, unlike the lowercased tests in Process and Preview.
                    If InStr(datline, "<game ") Or InStr(datline, "<machine ") Then
                        ' The bar only shows activity: it wraps at Maximum, because setting Value
                        ' above Maximum throws.
                        ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                        If ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum Then
                            ToolStripProgressBar1.Value = 0
                        End If
                        Application.DoEvents()
                        ' The name keeps its quotes and any further attributes, e.g. `  <game
                        ' name="a" cloneof="b">` becomes `"a" cloneof="b"`.
                        lstGameList.Items.Add(Trim((datline.Replace("<game name=", "").Replace(">", "")).Replace("<machine name=", "")))
                        If InStr(datline, "(") Then
                            Dim xpos As Integer = 0
                            Dim tstring As String = datline
                            Dim endpos As Integer = 0
                            ' Each pass takes text from the first "(" to the first ")", brackets
                            ' included, then searches the rest. For `<game name="x (USA) (Rev
                            ' 1)">` the first pass yields "(USA)", the remainder ` (Rev 1)">`
                            ' yields "(Rev 1)", and `">` ends the loop.
                            While InStr(tstring, "(") <> 0 And InStr(tstring, ")") <> 0
                                xpos = InStr(tstring, "(")
                                endpos = InStr(tstring, ")")
                                Dim newtstring As String = Mid(tstring, xpos, endpos - xpos + 1)
                                checkword(newtstring)
                                ' When ")" is the last character nothing is left to search.
                                If endpos = Len(tstring) Then
                                    Exit While
                                Else
                                    tstring = Mid(tstring, endpos + 1)
                                End If


                            End While
                        End If
                    End If
                End While
                filein.Close()
                ' Counts every opening tag line read, duplicate names included.
                lblGameCount.Text = lstGameList.Items.Count
                lstGameList.Sorted = True
                ' Process becomes usable only after a scan has read an existing file.
                cmdProcess.Enabled = True
                ToolStripProgressBar1.Value = 0
                ToolStripStatusLabel1.Text = "Idle"
            End If
        End If

    End Sub

    Private Sub cmdScan_Click(sender As Object, e As EventArgs) Handles cmdScan.Click
        scan_dat()
    End Sub
    ''' <summary>
    ''' FindStringExact ignores case, so "(usa)" is not added once "(USA)" is kept or ignored; the
    ''' first spelling seen wins.
    ''' </summary>
    Sub checkword(newword As String)
        If lstignore.FindStringExact(newword) = -1 And lstkeep.FindStringExact(newword) = -1 Then
            lstkeep.Items.Add(newword)
            lstkeep.Sorted = True
        End If
    End Sub
    ''' <summary>
    ''' Walks the selection from last to first, so removing an item cannot shift the indices of
    ''' selected items still waiting to move.
    ''' </summary>
    Sub move_items(ByVal source_list As ListBox, ByVal dest_list As ListBox)
        'Move items in listbox
        For i = source_list.SelectedItems.Count - 1 To 0 Step -1
            ' The item is copied before it is removed because it is read through its selected
            ' index.
            dest_list.Items.Add(source_list.Items.Item(source_list.SelectedIndices.Item(i)))
            source_list.Items.RemoveAt(source_list.SelectedIndices.Item(i))
        Next
        dest_list.Sorted = True
    End Sub

    Private Sub cmdAddToFilter_Click(sender As Object, e As EventArgs) Handles cmdAddToFilter.Click
        move_items(lstkeep, lstfilterout)
    End Sub

    Private Sub cmdRemoveFromFilter_Click(sender As Object, e As EventArgs) Handles cmdRemoveFromFilter.Click
        move_items(lstfilterout, lstkeep)
    End Sub

    ''' <summary>
    ''' Ignore changes go to disk at once, while filter and override choices live only in memory
    ''' until the next scan clears them.
    ''' </summary>
    Private Sub cmdAddToIgnore_Click(sender As Object, e As EventArgs) Handles cmdAddToIgnore.Click
        move_items(lstkeep, lstignore)
        writeIgnoreFile()
    End Sub

    Private Sub cmdRemoveFromIgnore_Click(sender As Object, e As EventArgs) Handles cmdRemoveFromIgnore.Click
        move_items(lstignore, lstkeep)
        writeIgnoreFile()
    End Sub
    ''' <summary>
    ''' Overwrites the file with the list in its sorted order, one term per line, which is the
    ''' format load_ignore_items reads back.
    ''' </summary>
    Sub writeIgnoreFile()
        Dim fileout As IO.StreamWriter = FileIO.FileSystem.OpenTextFileWriter(IO.Path.Combine(Application.StartupPath, "ignoreitems.txt"), False)
        For i = 0 To lstignore.Items.Count - 1
            fileout.WriteLine(lstignore.Items.Item(i))
        Next

        fileout.Close()
    End Sub
    ''' <summary>
    ''' Reads on from the caller's reader up to and including the first later line holding a closing
    ''' tag, writing each line only when keep is set, so the caller's loop resumes after the entry.
    ''' The opening line itself is not checked for a closing tag.
    ''' </summary>
    Sub handle_game(ByVal gamename As String, ByVal fileline As String, ByVal keep As Boolean, ByRef filein As System.IO.StreamReader, ByRef fileout As System.IO.StreamWriter)
        If keep Then fileout.WriteLine(fileline)
        While filein.EndOfStream = False
            fileline = filein.ReadLine
            If keep Then fileout.WriteLine(fileline)
            ' Lowercased so "</Game" and "</MACHINE" also end the entry.
            If InStr(LCase(fileline), "</game") Or InStr(LCase(fileline), "</machine") Then
                Exit While
            End If
        End While
    End Sub

    Private Sub cmdProcess_Click(sender As Object, e As EventArgs) Handles cmdProcess.Click

        If txtFilename.Text <> "" Then

            If FileIO.FileSystem.FileExists(txtFilename.Text) Then
                cmdProcess.Enabled = False
                Dim gamename As String
                ToolStripStatusLabel1.Text = "Filtering Dat.."
                ToolStripProgressBar1.Value = 0
                Application.DoEvents()

                'copy the original file to filtered Dat file
                Dim filein = FileIO.FileSystem.OpenTextFileReader(txtFilename.Text)
                ' Any existing file of this name is overwritten.
                Dim fileout = FileIO.FileSystem.OpenTextFileWriter(txtFilename.Text & ".filtered.dat", False)
                Dim tline As String
                Dim keepgame As Boolean = False
                While filein.EndOfStream = False
                    tline = filein.ReadLine
                    ' Unlike the scan, this counts every line read, not just opening tags.
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                    If ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum Then
                        ToolStripProgressBar1.Value = 0
                    End If
                    Application.DoEvents()
                    If InStr(LCase(tline), "<game ") > 0 Or InStr(LCase(tline), "<machine ") > 0 Then
                        gamename = tline.Replace("<game name=", "").Replace(">", "").Replace("<machine name=", "")
                        ' A game is kept unless a filter word occurs in the line and no override
                        ' word does.
                        keepgame = True
                        For i = 0 To lstfilterout.Items.Count - 1
                            ' Matching is a case-insensitive substring test on the whole tag line.
                            ' With filter "(Beta)" and override "(USA)", "x (Beta) (USA)" is kept
                            ' and "x (Beta) (Japan)" is dropped.
                            If InStr(LCase(tline), LCase(lstfilterout.Items.Item(i))) Then
                                keepgame = False
                                ' weve matched a filter word, check to see if we've matched an "override" word
                                For j = 0 To lstOverrides.Items.Count - 1
                                    If InStr(LCase(tline), LCase(lstOverrides.Items.Item(j))) > 0 Then
                                        keepgame = True
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                        If keepgame Then
                            ' handle_game consumes the rest of this entry, so the next line this
                            ' loop reads follows the closing tag.
                            handle_game(gamename, tline, True, filein, fileout)


                        Else
                            'game is filtered, so skip past all of this games entries
                            handle_game(gamename, tline, False, filein, fileout)
                        End If
                    Else
                        ' this is not a game entry, so keep it
                        fileout.WriteLine(tline)
                    End If
                End While
                filein.Close()
                fileout.Close()
                'copy the filtered file if required
                If InStr(txtFilename.Text, "filtered.dat") Then
                    System.IO.File.Copy(txtFilename.Text & ".filtered.dat", txtFilename.Text, True)
                    System.IO.File.Delete(txtFilename.Text & ".filtered.dat")

                Else
                    txtFilename.Text = txtFilename.Text & ".filtered.dat"
                End If
                'finally, re-run the scan so that we are up to date
                scan_dat()
                cmdProcess.Enabled = True
                ToolStripProgressBar1.Value = 0
                ToolStripStatusLabel1.Text = "Idle"
                MsgBox("Copied original file, performed filtering, and re-scanned filtered file.")
            End If
        End If

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Any typed text becomes a filter term, with or without brackets and without a duplicate
    ''' check; only a file name is needed, not a scan. Cancel returns an empty string, which adds
    ''' nothing.
    ''' </summary>
    Private Sub cmdAddFilter_Click(sender As Object, e As EventArgs) Handles cmdAddFilter.Click
        If txtFilename.Text <> "" Then
            Dim newfilter As String = InputBox("New Field for Dat File", "Dat File Filtering", "")
            If newfilter <> "" Then lstfilterout.Items.Add(newfilter)
            lstfilterout.Sorted = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the same keep rule as Process but writes nothing, only sorting trimmed names into
    ''' the dialog's lists.
    ''' </summary>
    Private Sub cmdPreview_Click(sender As Object, e As EventArgs) Handles cmdPreview.Click
        If txtFilename.Text <> "" Then

            If FileIO.FileSystem.FileExists(txtFilename.Text) Then
                ToolStripStatusLabel1.Text = "Generating Preview"
                ToolStripProgressBar1.Value = 0
                Application.DoEvents()
                Dim dlg As New PreviewChanges
                dlg.lstFiltered.Items.Clear()
                dlg.lstRemaining.Items.Clear()
                dlg.lstSource.Items.Clear()
                cmdProcess.Enabled = False
                Dim gamename As String
                Dim filein = FileIO.FileSystem.OpenTextFileReader(txtFilename.Text)
                Dim tline As String
                Dim keepgame As Boolean = False
                While filein.EndOfStream = False
                    tline = filein.ReadLine
                    ' Lines inside entry bodies are read here too, but they are skipped because
                    ' they hold no opening tag.
                    If InStr(LCase(tline), "<game ") > 0 Or InStr(LCase(tline), "<machine ") > 0 Then
                        ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                        If ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum Then
                            ToolStripProgressBar1.Value = 0
                        End If
                        Application.DoEvents()
                        gamename = tline.Replace("<game name=", "").Replace(">", "").Replace("<machine name=", "")
                        keepgame = True
                        For i = 0 To lstfilterout.Items.Count - 1
                            If InStr(LCase(tline), LCase(lstfilterout.Items.Item(i))) Then
                                keepgame = False
                                ' weve matched a filter word, check to see if we've matched an "override" word
                                For j = 0 To lstOverrides.Items.Count - 1
                                    If InStr(LCase(tline), LCase(lstOverrides.Items.Item(j))) > 0 Then
                                        keepgame = True
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                        ' Each name goes to the source list and to exactly one of the other two,
                        ' so the source count equals the filtered plus remaining counts.
                        dlg.lstSource.Items.Add(Trim(gamename))

                        If keepgame Then
                            dlg.lstRemaining.Items.Add(Trim(gamename))
                        Else
                            dlg.lstFiltered.Items.Add(Trim(gamename))
                        End If
                    End If

                End While
                filein.Close()
                cmdProcess.Enabled = True
                dlg.lstFiltered.Sorted = True
                dlg.lstRemaining.Sorted = True
                dlg.lstSource.Sorted = True
                dlg.lblfilteredcount.Text = dlg.lstFiltered.Items.Count
                dlg.lblRemainingCount.Text = dlg.lstRemaining.Items.Count
                dlg.lblsourcecount.Text = dlg.lstSource.Items.Count
                dlg.ShowDialog()
                ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
                ' released here.
                dlg.Dispose()
                ToolStripProgressBar1.Value = 0
                ToolStripStatusLabel1.Text = "Idle"
            End If
        End If

    End Sub

    ''' <summary>
    ''' An override term changes nothing unless a filter term also matches the same line.
    ''' </summary>
    Private Sub cmdAddToOverides_Click(sender As Object, e As EventArgs) Handles cmdAddToOverides.Click
        move_items(lstkeep, lstOverrides)
    End Sub

    Private Sub cmdRemoveFromOverrides_Click(sender As Object, e As EventArgs) Handles cmdRemoveFromOverrides.Click
        move_items(lstOverrides, lstkeep)
    End Sub
End Class
