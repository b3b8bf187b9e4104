' Runs the find pass for the form: it resets the shared counters and log files, rejects
' conflicting folder choices, and walks the input folder with ParseSubFolders. It then fills four
' checked lists (models and extensions, with and without valid exif dates), each item with a count
' taken by rereading the log files, and writes the same counts to ExtensionCount.csv in the
' application data folder. The copy and move handlers hide their buttons, set strCopyOrMove, run
' CopyOrMoveFiles, then restore the buttons and report either completion or a user cancel through
' blnCancelCopyOrMove. The cancel button only sets blnCancelRun, which the find pass checks before
' and after the walk. Two helpers map a folder-structure choice to a letter code and build
' numbered duplicate suffixes.
Imports System.IO
Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnFindGeneratedAnError is only ever set to True here, when a folder conflict check fails,
    ''' so the caller must set it to False before the call.
    ''' </summary>
    Private Sub ClickTheFindButton(ByRef blnFindGeneratedAnError As Boolean)
        Dim strExtensionArray() As String
        Dim intLoopCnt As Integer = 0
        Dim intExtnCnt As Integer = 0
        Dim intExtnLen As Integer = 0
        Dim strTmp As String = ""
        Dim strExifArray() As String
        Dim strCurInpName As String = txtInputDir.Text
        Dim objStreamWriter As StreamWriter
        Dim strComp As String
        Dim intValidCount As Integer
        Dim intMatchCount As Integer
        Dim strRecord As String

        AddThisToErrorReport("cmdFindPhotos clicked." & vbCrLf)
        'Set Global Vars:
        lngAllFilesLookedAtTypeCnt = 0  'We will look at every file to see if it has an exif creation date
        lngAllImgTypeCnt = 0 'We just care about images with exif
        lngImgWithDateCnt = 0
        lngImgWithBadDateCnt = 0
        strExtensions = ""
        strExtensionsWithDate = ""
        strExtensionsWithOutDate = ""
        strModelsWithOutDate = ""
        blnSupressFurtherErrorMsgs = False 'If this is set only once, but used for each file processed
        frmShowUserOnError.chkSupress01.Checked = False 'This gets set if you want to continue to supress more messages

        ' The logs are deleted so that the later File.Exists checks and record counts reflect only
        ' this run; if a delete fails, a message is shown and the run continues.
        If File.Exists(strPathToAllExifFiles) = True Then
            Try
                File.Delete(strPathToAllExifFiles)
            Catch ex As Exception
                MsgBox("PhotoMove Error: 23D - Could not delete exif log file")
            End Try
        End If
        intTmp = 1
        ' Cleared before the walk so that a cancel left over from an earlier run does not stop
        ' this one.
        blnCancelRun = False
        If File.Exists(strPathToFilenamesWithValidExifDates) = True Then
            Try
                File.Delete(strPathToFilenamesWithValidExifDates)
            Catch ex As Exception
                MsgBox("PhotoMove Error: 24D - Could not delete exif log file")
            End Try
        End If
        If File.Exists(strPathToFilenamesWithOutValidExifDates) = True Then
            Try
                File.Delete(strPathToFilenamesWithOutValidExifDates)
            Catch ex As Exception
                MsgBox("PhotoMove Error: 25D - Could not delete exif log file")
            End Try
        End If

        If txtInputDir.Text = txtOutputDir.Text Then
            MsgBox("The Input Folder cannot be the same as the Output Folder")
            blnFindGeneratedAnError = True
            Return
        End If
        If chkUseAlternateFolder.Checked = True Then
            If txtInputDir.Text = txtNoExif.Text Then
                MsgBox("The Input Folder cannot be the same as the optional No Exif Date Output Folder")
                blnFindGeneratedAnError = True
                Return
            End If
        End If
        ' The duplicates folder is checked only for collision action index 3, the only choice for
        ' which txtSendDuplicatesHere is compared.
        If cboCollisionAction.SelectedIndex = 3 Then
            If txtInputDir.Text = txtSendDuplicatesHere.Text Then
                MsgBox("The Input Folder cannot be the same as the optional Duplicates Output Folder")
                blnFindGeneratedAnError = True
                Return
            End If
        End If

        ' Move and Copy are enabled before the walk, even if it finds nothing; a completed move
        ' turns both off until the next find.
        cmdCancel.Visible = True
        cmdMove.Enabled = True
        cmdCopy.Enabled = True
        cmdShowList.Visible = False
        cmdShowInvalidList.Visible = False
        lbExt.Items.Clear()
        lbExtNoDate.Items.Clear()
        lbModel.Items.Clear()
        lbModelNoDate.Items.Clear()
        lblAllImageCnt.Text = ""
        lblAllFilesCount.Text = ""
        lblExifImageCnt.Text = ""
        lblBadExifImageCnt.Text = ""

        cmdFindPhotos.Visible = False
        picSearching.Visible = True
        pnlShowWhenRecursing.Visible = True
        lblMoveOrCopyCount.Text = ""
        lblMoveOrCopyDesc.Text = ""
        GroupBox4.Enabled = False
        strCurInpName = txtInputDir.Text
        ' Lets the hidden Find button, the searching picture and the panel repaint, and lets a
        ' pending Cancel click set blnCancelRun before the walk starts.
        Application.DoEvents()
        If blnCancelRun = True Then
            CancelThisRun()
        Else
            ParseSubFolders(strCurInpName)
        End If
        ' This second check catches a cancel that arrives while ParseSubFolders is running.
        If blnCancelRun = True Then
            CancelThisRun()
        End If
        picSearching.Visible = False
        AddThisToErrorReport(" All Files Looked At: " & lblAllFilesCount.Text & vbCrLf)
        AddThisToErrorReport(" All Files With Exif Structure Found: " & lblAllImageCnt.Text & vbCrLf)
        AddThisToErrorReport("Files with Valid Exif Dates: " & lblExifImageCnt.Text & vbCrLf)
        AddThisToErrorReport("Files with Invalid Exif Dates: " & lblBadExifImageCnt.Text & vbCrLf)

        ' The options are unlocked only when at least one image had a date, either valid or
        ' invalid.
        If lngImgWithDateCnt > 0 Or lngImgWithBadDateCnt > 0 Then
            flpOptions.Enabled = True
            GroupBox4.Enabled = True
        End If


        strTmp = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Try
            ' The append argument False overwrites the previous CSV on every run.
            objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter(strTmp & "\ExtensionCount.csv", False)
        Catch SearchStreamWriterEx As Exception
            ' The lists are still filled; only the file is left out.
            objStreamWriter = StreamWriter.Null
        End Try

        pnlShowWhenRecursing.Visible = False
        cmdFindPhotos.Visible = True
        ' On cancel the writer is closed and all four lists stay empty.
        If blnCancelRun = True Then
            objStreamWriter.Close()
            Return
        End If
        lblCountingTypes.Visible = True
        Application.DoEvents()

        ' Adding a trailing pipe makes Split produce an empty last element, which Length - 1 then
        ' drops. For example, "Canon|Nikon" becomes "Canon|Nikon|", splits into 3 elements, gives
        ' intExtnCnt = 2, and adds two items. An empty string gets no pipe, splits into one empty
        ' element, gives intExtnCnt = 0, and adds no items.
        If Strings.Right(strModelsWithOutDate, 1) <> "|" And strModelsWithOutDate > "" Then
            strModelsWithOutDate = strModelsWithOutDate & "|"
        End If
        strExtensionArray = strModelsWithOutDate.Split(New Char() {"|"})
        intExtnCnt = strExtensionArray.Length - 1
        For intLoopCnt = 0 To intExtnCnt - 1
            lbModelNoDate.Items.Add(strExtensionArray(intLoopCnt))
        Next
        ' The list stays visible in both branches and is enabled only on Pro with at least one
        ' item; SetItemChecked below still checks its items when it is disabled.
        If intExtnCnt > 0 And My.Settings.ProOrFree = "Pro" Then
            lbModelNoDate.Visible = True
            lbModelNoDate.Enabled = True
        Else
            lbModelNoDate.Visible = True 'Needs to be visible to check
            lbModelNoDate.Enabled = False
        End If
        ' Each CSV section is a heading line, then one line per item with the quoted "name
        ' (count)" and the quoted count, then a blank line.
        objStreamWriter.WriteLine("Invalid Exif Date Models")
        intValidCount = 0
        For intLoopCnt = 0 To intExtnCnt - 1
            strTmp = LCase(lbModelNoDate.Items(intLoopCnt))
            lblCountingTypes.Text = strTmp
            Application.DoEvents()
            intMatchCount = 0
            If File.Exists(strPathToFilenamesWithOutValidExifDates) Then
                ' The whole invalid-date log is reread once for each model, so the work grows as
                ' models times records. Both sides are lowercased, which makes the match
                ' case-insensitive.
                For Each strRecord In File.ReadLines(strPathToFilenamesWithOutValidExifDates)
                    strComp = LCase(strRecord)
                    ' Tabs on both sides make the match whole-field: model "eos" matches a record
                    ' containing tab + "eos" + tab, but not tab + "eos 5d" + tab.
                    If InStr(strComp, vbTab & strTmp & vbTab) <> 0 Then 'Wanted to add the tab to ensure that it matched only one item
                        intMatchCount = intMatchCount + 1
                    End If
                    intValidCount = intValidCount + 1
                    ' intValidCount is not reset for each model, so the progress label refreshes
                    ' every 50 records across the whole loop and shows the current match count.
                    If intValidCount = 50 Then
                        lblCountingTypes.Text = intMatchCount.ToString
                        Application.DoEvents()
                        intValidCount = 0
                    End If
                Next
            End If
            ' The item text is rewritten in place, so "Canon" with 3 matches becomes "Canon (3)";
            ' every item is then checked.
            lbModelNoDate.Items(intLoopCnt) = lbModelNoDate.Items(intLoopCnt) & " (" & intMatchCount.ToString & ")"
            lbModelNoDate.SetItemChecked(intLoopCnt, True)
            objStreamWriter.WriteLine(Chr(34) & lbModelNoDate.Items(intLoopCnt) & Chr(34) & "," & Chr(34) & intMatchCount.ToString & Chr(34))
        Next
        objStreamWriter.WriteLine("")

        If Strings.Right(strExtensionsWithOutDate, 1) <> "|" And strExtensionsWithOutDate > "" Then
            strExtensionsWithOutDate = strExtensionsWithOutDate & "|"
        End If


        strExtensionArray = strExtensionsWithOutDate.Split(New Char() {"|"})
        intExtnCnt = strExtensionArray.Length - 1
        For intLoopCnt = 0 To intExtnCnt - 1
            lbExtNoDate.Items.Add(strExtensionArray(intLoopCnt))
        Next
        If intExtnCnt > 0 And My.Settings.ProOrFree = "Pro" Then
            lbExtNoDate.Visible = True
            lbExtNoDate.Enabled = True
        Else
            lbExtNoDate.Visible = True 'Needs to be visible to check
            lbExtNoDate.Enabled = False
        End If


        objStreamWriter.WriteLine("Invalid Exif Date Extensions")
        intValidCount = 0
        For intLoopCnt = 0 To intExtnCnt - 1
            strTmp = LCase(lbExtNoDate.Items(intLoopCnt))


            lblCountingTypes.Text = strTmp
            Application.DoEvents()
            intMatchCount = 0
            If File.Exists(strPathToFilenamesWithOutValidExifDates) Then
                For Each strRecord In File.ReadLines(strPathToFilenamesWithOutValidExifDates)
                    strComp = LCase(strRecord)
                    ' The leading dot and trailing tab tie the match to the extension's end: "jpg"
                    ' matches "photo.jpg" + tab but not "photo.jpeg" + tab.
                    If InStr(strComp, "." & strTmp & vbTab) <> 0 Then 'Wanted to add the tab to ensure that it matched only one item
                        intMatchCount = intMatchCount + 1
                    End If
                    intValidCount = intValidCount + 1
                    If intValidCount = 50 Then
                        lblCountingTypes.Text = intMatchCount.ToString
                        Application.DoEvents()
                        intValidCount = 0
                    End If
                Next
            End If
            ' The item is rebuilt from the lowercased text with a dot added, so "JPG" with 4
            ' matches becomes ".jpg (4)".
            lbExtNoDate.Items(intLoopCnt) = "." & strTmp & " (" & intMatchCount.ToString & ")"
            lbExtNoDate.SetItemChecked(intLoopCnt, True)
            objStreamWriter.WriteLine(Chr(34) & lbExtNoDate.Items(intLoopCnt) & Chr(34) & "," & Chr(34) & intMatchCount.ToString & Chr(34))
        Next
        objStreamWriter.WriteLine("")


        strExtensionArray = strExtensionsWithDate.Split(New Char() {"|"})
        intExtnCnt = strExtensionArray.Length - 1
        For intLoopCnt = 0 To intExtnCnt - 1
            lbExt.Items.Add(strExtensionArray(intLoopCnt))
        Next
        If intExtnCnt > 0 And My.Settings.ProOrFree = "Pro" Then
            lbExt.Visible = True
            lbExt.Enabled = True
        Else
            lbExt.Visible = True 'Needs to be visible to check
            lbExt.Enabled = False
        End If


        objStreamWriter.WriteLine("Valid Exif Date Extensions")
        intExtnLen = 0
        intValidCount = 0
        For intLoopCnt = 0 To intExtnCnt - 1
            ' Here the item text is used as stored, without lowercasing, while the file side is
            ' lowercased at 252.
            strTmp = lbExt.Items(intLoopCnt)
            intExtnLen = Len(strTmp)
            intMatchCount = 0
            If File.Exists(strPathToAllExifFiles) Then
                For Each strRecord In File.ReadLines(strPathToAllExifFiles)
                    ' In the all-exif log, field 0 of each pipe-separated record is compared
                    ' against extensions and field 2 is grouped as the model.
                    strExifArray = strRecord.Split(New Char() {"|"})
                    ' The tail of field 0 is compared, as long as the extension. For "jpg" (length
                    ' 3), "IMG_1.JPG" gives "JPG", which lowercases to "jpg" and counts.
                    strComp = Strings.Right(strExifArray(0), intExtnLen)
                    If LCase(strComp) = strTmp Then
                        intMatchCount = intMatchCount + 1
                    End If
                    intValidCount = intValidCount + 1
                    If intValidCount = 50 Then
                        lblCountingTypes.Text = intMatchCount.ToString
                        Application.DoEvents()
                        intValidCount = 0
                    End If
                Next
            End If
            lbExt.Items(intLoopCnt) = "." & strTmp & " (" & intMatchCount.ToString & ")"
            lbExt.SetItemChecked(intLoopCnt, True)

            objStreamWriter.WriteLine(Chr(34) & lbExt.Items(intLoopCnt) & Chr(34) & "," & Chr(34) & intMatchCount.ToString & Chr(34))
        Next
        objStreamWriter.WriteLine("")

        objStreamWriter.WriteLine("Valid Exif Date Models")
        strTmp = ""
        ' This builds a distinct, pipe-separated list of field 2 values. Wrapping both sides in
        ' pipes forces whole-value matches, so "EOS" is not found inside "|EOS 5D|". Every value
        ' added ends with a pipe, so the Split below drops the empty last element.
        If File.Exists(strPathToAllExifFiles) Then
            For Each strRecord In File.ReadLines(strPathToAllExifFiles)
                strExifArray = strRecord.Split(New Char() {"|"})
                If InStr("|" & strTmp, "|" & strExifArray(2) & "|") = 0 Then
                    strTmp = strTmp & strExifArray(2) & "|"
                End If
            Next
        End If
        strExtensionArray = strTmp.Split(New Char() {"|"})
        intExtnCnt = strExtensionArray.Length - 1
        For intLoopCnt = 0 To intExtnCnt - 1
            lbModel.Items.Add(strExtensionArray(intLoopCnt))
        Next
        If intExtnCnt > 0 And My.Settings.ProOrFree = "Pro" Then
            lbModel.Visible = True
            lbModel.Enabled = True
        Else
            lbModel.Visible = True 'Needs to be visible to check
            lbModel.Enabled = False
        End If

        intValidCount = 0
        For intLoopCnt = 0 To intExtnCnt - 1
            strTmp = lbModel.Items(intLoopCnt)
            intMatchCount = 0
            If File.Exists(strPathToAllExifFiles) Then
                For Each strRecord In File.ReadLines(strPathToAllExifFiles)
                    strExifArray = strRecord.Split(New Char() {"|"})
                    ' This comparison is exact and case-sensitive, unlike the extension matching.
                    ' The progress counter advances only on matches here.
                    If strExifArray(2) = strTmp Then
                        intMatchCount = intMatchCount + 1
                        intValidCount = intValidCount + 1
                        If intValidCount = 50 Then
                            lblCountingTypes.Text = intMatchCount.ToString
                            Application.DoEvents()
                            intValidCount = 0
                        End If
                    End If
                Next
            End If
            lbModel.Items(intLoopCnt) = strTmp & " (" & intMatchCount.ToString & ")"
            lbModel.SetItemChecked(intLoopCnt, True)
            objStreamWriter.WriteLine(Chr(34) & lbModel.Items(intLoopCnt) & Chr(34) & "," & Chr(34) & intMatchCount.ToString & Chr(34))
        Next
        objStreamWriter.WriteLine("")

        objStreamWriter.Close()
        ' The list buttons appear only if the walk produced the corresponding log files.
        If File.Exists(strPathToFilenamesWithValidExifDates) Then
            cmdShowList.Visible = True
        End If
        If File.Exists(strPathToFilenamesWithOutValidExifDates) Then
            cmdShowInvalidList.Visible = True
        End If
        lblCountingTypes.Visible = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Cancel only raises the flag and hides itself; the running find notices at its next
    ''' blnCancelRun check.
    ''' </summary>
    Private Sub cmdCancel_Click_1(sender As Object, e As EventArgs) Handles cmdCancel.Click
        blnCancelRun = True
        cmdCancel.Visible = False
        Application.DoEvents()
    End Sub
    Private Sub EnableButtonsAfterMoveOrCopy()
        cmdFindPhotos.Visible = True
        picSearching.Visible = False
        cmdCancelCopyOrMove.Visible = False
        cmdMove.Visible = True
        cmdCopy.Visible = True
        cmdDetailedReport.Enabled = True
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' The cancel button is moved to a fixed point (16, 24) and shown while Copy and Move are
    ''' hidden.
    ''' </summary>
    Private Sub DisableButtonsPriorToCopyOrMove()
        cmdCopy.Visible = False
        cmdMove.Visible = False
        cmdCancelCopyOrMove.Location = New System.Drawing.Point(16, 24)
        cmdCancelCopyOrMove.Visible = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The order matters: buttons hidden, then strCopyOrMove set, since CopyOrMoveFiles runs with
    ''' that mode, then the operation, then buttons restored.
    ''' </summary>
    Private Sub ClickTheCopyButton()
        DisableButtonsPriorToCopyOrMove()
        strCopyOrMove = "copy"
        lblMoveOrCopyDesc.Text = " Files Copied - File Operation currently in progress..."
        CopyOrMoveFiles()
        EnableButtonsAfterMoveOrCopy()
    End Sub
    ''' <summary>
    ''' After a move both Copy and Move stay disabled, while a copy leaves them enabled, so a copy
    ''' can be repeated but a move cannot until the next find re-enables them.
    ''' </summary>
    Private Sub ClickTheMoveButton()
        DisableButtonsPriorToCopyOrMove()
        strCopyOrMove = "move"
        lblMoveOrCopyDesc.Text = " Files Moved - File Operation currently in progress..."
        Application.DoEvents()
        CopyOrMoveFiles()
        cmdMove.Enabled = False
        cmdCopy.Enabled = False
        EnableButtonsAfterMoveOrCopy()
    End Sub
    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
        ' The count and description labels turn yellow while the operation runs and go back to
        ' white afterwards.
        lblMoveOrCopyCount.BackColor = Color.Yellow
        lblMoveOrCopyDesc.BackColor = Color.Yellow
        ClickTheCopyButton()
        lblMoveOrCopyCount.BackColor = Color.White
        lblMoveOrCopyDesc.BackColor = Color.White
        ' The cancel flag is cleared as soon as it is read, so the next operation starts
        ' uncancelled; SummaryReportClose runs only on the cancel path.
        If blnCancelCopyOrMove = True Then
            blnCancelCopyOrMove = False
            lblMoveOrCopyDesc.Text = " File Operation Terminated By User"
            SummaryReportClose()
        Else
            lblMoveOrCopyDesc.Text = " File Operation Completed Successfully"
        End If
        ' When the option is checked, the detailed report opens through a simulated click after
        ' either outcome.
        If chkAlwaysShowReportCopyMove.Checked = True Then
            cmdDetailedReport.PerformClick()
        End If
    End Sub

    Private Sub cmdMove_Click(sender As Object, e As EventArgs) Handles cmdMove.Click
        lblMoveOrCopyCount.BackColor = Color.Yellow
        lblMoveOrCopyDesc.BackColor = Color.Yellow
        Application.DoEvents()
        ClickTheMoveButton()
        lblMoveOrCopyCount.BackColor = Color.White
        lblMoveOrCopyDesc.BackColor = Color.White
        If blnCancelCopyOrMove = True Then
            blnCancelCopyOrMove = False
            lblMoveOrCopyDesc.Text = " Move Operation Terminated By User"
            SummaryReportClose()
        Else
            lblMoveOrCopyDesc.Text = " Move Operation Completed Successfully"
        End If
        If chkAlwaysShowReportCopyMove.Checked = True Then
            cmdDetailedReport.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Maps a folder-structure combo index to its letter code, so index 1 gives "YMDC". Any index
    ''' outside 0 to 10 shows a message and returns the text "Error".
    ''' </summary>
    Public Function GetDirectoryStructureCode(intSelIdx As Integer) As String
        'Typically 4 characters or less, with the following characters: CYMD:
        'C = Camera
        'Y = Year
        'M = Month
        'D = Day
        'S = Sort Field
        'F = Deprecated
        Select Case intSelIdx
            Case 0
                Return "YMD"
            Case 1
                Return "YMDC"
            Case 2
                Return "YM"
            Case 3
                Return "YMC"
            Case 4
                Return "CYMD"
            Case 5
                Return "CYM"
            Case 6
                Return "Y"
            Case 7
                Return "M"
            Case 8
                Return "D"
            Case 9
                Return "CY"
            Case 10
                Return "YMDSF"
            Case Else
                MsgBox("E90A8: Invalid Folder Structure")
                Return "Error"
        End Select
    End Function
    ''' <summary>
    ''' Appends a five-digit "-Duplicate" counter to a path, first stripping an existing suffix. The
    ''' suffix is 15 characters long (10 for "-Duplicate" plus 5 digits), so Len - 14 is its 1-based
    ''' start when it sits at the end of the string.
    ''' </summary>
    Private Sub GetDuplicateCounterString(ByRef strFullPathWithoutExtension As String, ByRef intDupCount As Integer)
        Dim intReturn As Integer = InStrRev(strFullPathWithoutExtension, "-Duplicate") 'Look for the last one
        Dim intOffset As Integer = Len(strFullPathWithoutExtension) - 14 'We should find it here, if a dup
        Dim str5CharCount As String = ""
        If intOffset > 0 Then
            ' Worked example: "C:\a\IMG-Duplicate00001" has length 23, so intOffset is 9. InStrRev
            ' finds "-Duplicate" at 9, and Left(..., 8) leaves "C:\a\IMG". Paths of 14 characters
            ' or fewer skip the strip.
            If intReturn = intOffset Then
                'This is not likely from a valid exif file.
                'Remove the "-Duplicate#####"
                strFullPathWithoutExtension = Strings.Left(strFullPathWithoutExtension, intOffset - 1)
            End If
        End If
        ' The counter is incremented before use and padded to five digits, so 1 becomes 2 and
        ' "-Duplicate00002". Past 99999 only the last five digits remain, so 100000 gives "00000".
        intDupCount = intDupCount + 1
        str5CharCount = "0000" & intDupCount.ToString
        str5CharCount = Strings.Right(str5CharCount, 5)
        str5CharCount = "-Duplicate" & str5CharCount
        strFullPathWithoutExtension = strFullPathWithoutExtension & str5CharCount
        Return
    End Sub
End Class
