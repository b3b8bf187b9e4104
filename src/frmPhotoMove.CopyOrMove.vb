Imports System.IO

Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies or moves, as strCopyOrMove says, every file that Find recorded and whose extension and
    ''' camera model are ticked, into the chosen folder structure under the output folder. Each file
    ''' handled gets one line in the summary report.
    ''' </summary>
    Private Sub CopyOrMoveFiles()
        Dim strStructure As String
        Dim strSeparator As String = "_"
        Dim intFilesDone As Integer = 0

        ' With nothing selected, -1 goes in, which GetDirectoryStructureCode rejects with a
        ' message and "Error". The run then ends before any report header is written or any file
        ' is touched.
        If cboStructure.SelectedItem Is Nothing Then
            strStructure = GetDirectoryStructureCode(-1)
        Else
            strStructure = GetDirectoryStructureCode(cboStructure.SelectedItem.Value)
        End If
        If strStructure = "Error" Then Exit Sub

        ' No-separator is tested last, so it wins when both boxes are ticked.
        If chkUseDashes.Checked Then strSeparator = "-"
        If chkNoSeparator.Checked Then strSeparator = ""

        AddThisToErrorReport("CopyOrMoveFiles: " & strCopyOrMove & ", structure " & strStructure & vbCrLf)
        ' The header is written once here and closed after both passes.
        SummaryReportWriteHeader()
        lblMoveOrCopyCount.Text = "0"
        lblMoveOrCopyCount.Visible = True
        lblMoveOrCopyDesc.Visible = True
        Application.DoEvents()

        ' Files with a valid Exif date first, then those without one, each against its own lists.
        For Each blnHasExifDate As Boolean In {True, False}
            ' Defaults to the no-date log and lists. The valid-date pass swaps in lbExt and
            ' lbModel below.
            Dim strListFile As String = strPathToFilenamesWithOutValidExifDates
            Dim lbExtList As CheckedListBox = lbExtNoDate
            Dim lbModelList As CheckedListBox = lbModelNoDate
            If blnHasExifDate Then
                strListFile = strPathToFilenamesWithValidExifDates
                lbExtList = lbExt
                lbModelList = lbModel
            End If
            If File.Exists(strListFile) Then
                For Each strRecord As String In File.ReadAllLines(strListFile)
                    ' Cancel leaves only this inner loop, but the next pass checks the flag on its
                    ' first record, so nothing further is handled.
                    If blnCancelCopyOrMove Then Exit For
                    'path, make, model, yyyy:MM:dd, time
                    Dim strFields() As String = strRecord.Split(vbTab)
                    ' The extension is matched lower-cased with its dot, so "IMG.JPG" looks for
                    ' ".jpg" among the ticked items. The model in field 2 is compared exactly as
                    ' recorded.
                    If IsThisItemChecked(lbExtList, LCase(Path.GetExtension(strFields(0)))) And IsThisItemChecked(lbModelList, strFields(2)) Then
                        CopyOrMoveThisFile(strFields, blnHasExifDate, strStructure, strSeparator, intFilesDone)
                    End If
                Next
            End If
        Next

        SummaryReportClose()
        AddThisToErrorReport("Files " & strCopyOrMove & ": " & intFilesDone.ToString & vbCrLf)
    End Sub

    ''' <summary>
    ''' True when the list has a ticked item for this name; items read "name (count)".
    ''' </summary>
    Private Function IsThisItemChecked(lbList As CheckedListBox, strName As String) As Boolean
        For Each strItem As String In lbList.CheckedItems
            ' Cuts at the last " (", so "Canon EOS (12)" compares as "Canon EOS", even when the
            ' name itself contains " (".
            If Strings.Left(strItem, InStrRev(strItem, " (") - 1) = strName Then Return True
        Next
        Return False
    End Function

    Private Sub CopyOrMoveThisFile(strFields() As String, blnHasExifDate As Boolean, strStructure As String, strSeparator As String, ByRef intFilesDone As Integer)
        Dim strSource As String = strFields(0)
        Dim fiSource As FileInfo = Nothing
        Dim strFileName As String = ""
        Dim blnMoveOrCopyThisFile As Boolean = True
        Dim strErrorMsg As String = ""
        Dim blnOK As Boolean
        Dim strAction As String = "Copied"
        Dim strDestFolder As String
        Dim strDest As String = ""
        Dim blnOverwrite As Boolean = False

        ' strAction becomes the summary-report wording and gains a bracketed note on collisions.
        If strCopyOrMove = "move" Then strAction = "Moved"

        DoesThisFileExist(strSource, fiSource, strFileName, blnMoveOrCopyThisFile, strErrorMsg)
        ' When the check clears blnMoveOrCopyThisFile, the file is reported with strErrorMsg and
        ' skipped without being counted.
        If Not blnMoveOrCopyThisFile Then
            SummaryReportWriteLine("Error: " & strErrorMsg, strSource, " ", "", blnOK)
            Exit Sub
        End If

        Try
            If blnHasExifDate Then
                ' Field 3 "2019:07:04" splits into {"2019","07","04"}, the three parts
                ' GetDestinationFolder expects.
                strDestFolder = GetDestinationFolder(strStructure, strSeparator, strFields(3).Split(":"), strFields(2))
            ElseIf chkUseFileDate.Checked Then
                Dim dtFileDate As Date = fiSource.LastWriteTime
                ' The last write time is turned into the same year, month and day strings as an
                ' Exif date.
                strDestFolder = GetDestinationFolder(strStructure, strSeparator, {dtFileDate.ToString("yyyy"), dtFileDate.ToString("MM"), dtFileDate.ToString("dd")}, strFields(2))
            ElseIf chkUseAlternateFolder.Checked Then
                ' The alternate folder is used as is, with no date or camera subfolders under it.
                strDestFolder = txtNoExif.Text
            Else
                SummaryReportWriteLine("Not " & strAction & " (No Exif Date)", strSource, " ", "", blnOK)
                Exit Sub
            End If

            strDest = Path.Combine(strDestFolder, strFileName)
            ' Under strict matching, a name clash with different contents is renamed and never
            ' reaches the collision action.
            If File.Exists(strDest) Then
                If rbStrict.Checked And Not FilesAreTheSame(strSource, strDest) Then
                    ' Same name but other contents: not a duplicate, so it is kept under a new name.
                    strDest = GetFreeDuplicateName(strDest)
                    strAction = strAction & " (Renamed, Same Name)"
                Else
                    ' The indexes follow the combo order also used by /duplicates: 0 skip, 1
                    ' rename, 2 overwrite, 3 duplicates folder.
                    Select Case cboCollisionAction.SelectedIndex
                        Case 1
                            strDest = GetFreeDuplicateName(strDest)
                            strAction = strAction & " (Duplicate, Renamed)"
                        Case 2
                            ' Only this case lets MoveFile or CopyFile replace an existing file.
                            blnOverwrite = True
                            strAction = strAction & " (Duplicate, Overwritten)"
                        Case 3
                            strDest = Path.Combine(txtSendDuplicatesHere.Text, strFileName)
                            ' The duplicates folder can hold the same name as well, so it gets its
                            ' own free-name search.
                            If File.Exists(strDest) Then strDest = GetFreeDuplicateName(strDest)
                            strAction = strAction & " (Duplicate)"
                        Case Else
                            SummaryReportWriteLine("Not " & strAction & " (Duplicate)", strSource, " ", strDest, blnOK)
                            Exit Sub
                    End Select
                End If
            End If

            ' Builds the whole folder chain and does nothing where it already exists.
            Directory.CreateDirectory(Path.GetDirectoryName(strDest))
            If strCopyOrMove = "move" Then
                My.Computer.FileSystem.MoveFile(strSource, strDest, blnOverwrite)
            Else
                My.Computer.FileSystem.CopyFile(strSource, strDest, blnOverwrite)
            End If
        Catch ex As Exception
            ' Any failure in dating, naming or the file operation lands here. It is logged in both
            ' reports and the file is not counted.
            AddThisToErrorReport("Could not " & strCopyOrMove & " " & strSource & " to " & strDest & vbCrLf)
            AddThisToErrorReport(ex.Message & vbCrLf)
            SummaryReportWriteLine("Error: " & ex.Message, strSource, " ", strDest, blnOK)
            Exit Sub
        End Try

        ' intFilesDone is ByRef, so the count runs across both passes of CopyOrMoveFiles.
        intFilesDone = intFilesDone + 1
        lblMoveOrCopyCount.Text = intFilesDone.ToString
        SummaryReportWriteLine(strAction, strSource, " ", strDest, blnOK)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' One folder level per letter of the structure code: Y = yyyy, M = yyyy_MM, D = yyyy_MM_dd,
    ''' C = camera model. YMDSF is the single folder yyyy_MM_dd.
    ''' </summary>
    Private Function GetDestinationFolder(strStructure As String, strSeparator As String, strYearMonthDay() As String, strModel As String) As String
        Dim strFolder As String = txtOutputDir.Text
        ' Year, month and day joined with the separator, e.g. "2019_07_04".
        Dim strDay As String = strYearMonthDay(0) & strSeparator & strYearMonthDay(1) & strSeparator & strYearMonthDay(2)

        ' YMDSF ignores the per-letter loop and gives one folder per day.
        If strStructure = "YMDSF" Then Return Path.Combine(strFolder, strDay)
        ' Letters nest in order, so with "_" the code "YMD" gives out\2019\2019_07\2019_07_04 and
        ' "CYM" gives out\Model\2019\2019_07. Letters other than Y, M, D and C add nothing.
        For Each chrLevel As Char In strStructure
            Select Case chrLevel
                Case "Y"c
                    strFolder = Path.Combine(strFolder, strYearMonthDay(0))
                Case "M"c
                    strFolder = Path.Combine(strFolder, strYearMonthDay(0) & strSeparator & strYearMonthDay(1))
                Case "D"c
                    strFolder = Path.Combine(strFolder, strDay)
                Case "C"c
                    strFolder = Path.Combine(strFolder, strModel)
            End Select
        Next
        Return strFolder
    End Function

    Private Function FilesAreTheSame(strFile1 As String, strFile2 As String) As Boolean
        ' Reads both files fully into memory. Files of different length compare as different.
        Return File.ReadAllBytes(strFile1).SequenceEqual(File.ReadAllBytes(strFile2))
    End Function

    ''' <summary>
    ''' The first name of the form "name-Duplicate#####.ext" in the same folder that is not taken.
    ''' </summary>
    Private Function GetFreeDuplicateName(strFullPath As String) As String
        Dim intDupCount As Integer = 0
        Dim strNewName As String
        Do
            ' Rebuilt from the original name each time. The helper strips any earlier
            ' "-Duplicate#####" and raises the ByRef counter, so "IMG.jpg" tries
            ' IMG-Duplicate00001.jpg, then IMG-Duplicate00002.jpg, until a name is free.
            strNewName = Path.Combine(Path.GetDirectoryName(strFullPath), Path.GetFileNameWithoutExtension(strFullPath))
            GetDuplicateCounterString(strNewName, intDupCount)
            strNewName = strNewName & Path.GetExtension(strFullPath)
        Loop While File.Exists(strNewName)
        Return strNewName
    End Function

End Class
