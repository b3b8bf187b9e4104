' Code-behind for the photo-move form that handles option check boxes, help links, menu items and
' two report dialogs, and provides helpers shared with the main run: a file-existence check that
' records failures in the error report, and a routine that resets counters and result lists when a
' run is cancelled. The extension count walks the input folder and fills the shared arrays
' astrExtName and aintExtCount with the running total intExtTypeCnt; the caller must reset all
' three before the walk and then formats them. Option handlers persist each change to My.Settings
' at once, except while blnInitializingProgram is set.
Imports System.ComponentModel
Imports System.IO
Imports PhotoMove.Glob

Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    '
    'Does This File Exist? IO
    '

    Private Sub DoesThisFileExist(strFullPathAndFilename As String, ByRef fiThisFileInfo As FileInfo, ByRef strFileName As String, ByRef blnMoveOrCopyThisFile As Boolean, ByRef strErrorMsgIfAny As String)
        'Sept 18,2021 01:01

        strErrorMsgIfAny = ""
        ' Outputs are returned through the ByRef parameters. On success strErrorMsgIfAny is empty
        ' and strFileName holds the name without folder. blnMoveOrCopyThisFile is only ever set to
        ' False, so the caller must set it to True beforehand.
        Try
            fiThisFileInfo = My.Computer.FileSystem.GetFileInfo(strFullPathAndFilename)
            ' GetFileInfo does not fail for a missing file, so absence is turned into an exception
            ' to send it through the same error-report path as real read errors.
            If Not fiThisFileInfo.Exists Then Throw New FileNotFoundException()
            strFileName = fiThisFileInfo.Name
        Catch ex As Exception
            AddThisToErrorReport("Error reading this file: " & strFullPathAndFilename & vbCrLf)
            AddThisToErrorReport("Error message: " & ex.Message & vbCrLf)
            ' The blank line separates this entry from the next one in the error report.
            AddThisToErrorReport(vbCrLf)
            strErrorMsgIfAny = ex.Message
            blnMoveOrCopyThisFile = False
        End Try
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        Process.Start("https://www.norlevio.com/output-folder-structure-options/")
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Process.Start("https://www.norlevio.com/output-folder-structure-help/")
    End Sub

    ''' <summary>
    ''' One handler serves both Label7 and Label9.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click, Label9.Click
        Process.Start("https://www.norlevio.com/output-folder-structure-help/")
    End Sub

    Private Sub CancelThisRun()
        'Added 27-Jun-2022

        'Important: If you change this routine, be sure to change it in automove also. - Aug 29, 2022

        lngImgWithDateCnt = 0
        ' Clears the results so a cancelled run leaves no partial counts on screen.
        lngImgWithBadDateCnt = 0

        lbExt.Items.Clear()
        lbExtNoDate.Items.Clear()
        lbModel.Items.Clear()
        lbModelNoDate.Items.Clear()
        lblExifImageCnt.Text = ""
        lblAllImageCnt.Text = ""
        lblAllFilesCount.Text = ""
        lblBadExifImageCnt.Text = ""

        GroupBox4.Enabled = False
        cmdCancel.Visible = False
        ' Lets the cleared controls repaint before control returns to the caller.
        Application.DoEvents()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Dim fiFileInfo As FileInfo
        Dim diDirInfo As DirectoryInfo
        Dim blnTryAgain As Boolean

        ' The button is hidden while the handler runs, because the DoEvents calls would otherwise
        ' let a second click start it again.
        Button2.Visible = False
        Application.DoEvents()

        Dim scSpecial As New SpecialClass
        scSpecial.GetImage("E:\Renvevik Photos\2013\2013_09\2013_09_16\IMG_7583.CR2")

        Button2.Visible = False
        Application.DoEvents()

        diDirInfo = New DirectoryInfo("J:\DeleteThisAnytime")

        If diDirInfo.Exists Then
            ' Files are deleted first so that the folder pass below finds folders that can be
            ' emptied; any failure shows a message and ends the program.
            For Each fiFileInfo In diDirInfo.EnumerateFiles("*", SearchOption.AllDirectories)
                Try
                    System.IO.File.Delete(fiFileInfo.FullName)
                Catch ex As Exception
                    MsgBox(ex.Message & " : " & fiFileInfo.FullName & vbCrLf & vbCrLf & "Program Terminating")
                    End

                End Try


            Next
        End If

        diDirInfo = New DirectoryInfo("J:\DeleteThisAnytime")
        blnTryAgain = True

        ' Directory.Delete without the recursive flag removes only empty folders. A "not empty"
        ' failure just asks for another pass, by which time deeper folders are gone. Any other
        ' failure ends the program.
        While diDirInfo.Exists And blnTryAgain
            blnTryAgain = False
            Try

                ' Deleting folders while enumerating them can make the enumeration throw; the
                ' outer Catch then schedules another pass.
                For Each diFolderInfo In diDirInfo.EnumerateDirectories("*", SearchOption.AllDirectories)
                    Select Case diFolderInfo.FullName
                        ' These five output folders are kept; every other folder under the root is
                        ' deleted.
                        Case "J:\DeleteThisAnytime\Main"
                        Case "J:\DeleteThisAnytime\Duplicates"
                        Case "J:\DeleteThisAnytime\JpgsAndRaw"
                        Case "J:\DeleteThisAnytime\Bmps"
                        Case "J:\DeleteThisAnytime\Bad Exif Dates"
                        Case Else
                            Try
                                System.IO.Directory.Delete(diFolderInfo.FullName)
                            Catch ex As Exception
                                blnTryAgain = True
                                If ex.Message.Contains("The directory is not empty.") = False Then
                                    MsgBox(ex.Message & " : " & diFolderInfo.FullName & vbCrLf & vbCrLf & "Program Terminating")
                                    End
                                End If
                            End Try

                    End Select

                Next
            Catch ex As Exception
                blnTryAgain = True
            End Try
        End While



        ' Same two-pass clearing as above, for the tree on drive E.
        diDirInfo = New DirectoryInfo("E:\DeleteThisAnytime")
        If diDirInfo.Exists Then
            For Each fiFileInfo In diDirInfo.EnumerateFiles("*", SearchOption.AllDirectories)
                Try
                    System.IO.File.Delete(fiFileInfo.FullName)
                Catch ex As Exception
                    MsgBox(ex.Message & " : " & fiFileInfo.FullName & vbCrLf & vbCrLf & "Program Terminating")
                    End

                End Try


            Next
        End If


        diDirInfo = New DirectoryInfo("E:\DeleteThisAnytime")
        blnTryAgain = True

        While diDirInfo.Exists And blnTryAgain
            blnTryAgain = False
            Try

                For Each diFolderInfo In diDirInfo.EnumerateDirectories("*", SearchOption.AllDirectories)
                    Select Case diFolderInfo.FullName
                        Case "E:\DeleteThisAnytime\Main"
                        Case "E:\DeleteThisAnytime\Duplicates"
                        Case "E:\DeleteThisAnytime\JpgsAndRaw"
                        Case "E:\DeleteThisAnytime\Bmps"
                        Case "E:\DeleteThisAnytime\Bad Exif Dates"
                        Case Else
                            Try
                                System.IO.Directory.Delete(diFolderInfo.FullName)
                            Catch ex As Exception
                                blnTryAgain = True
                                If ex.Message.Contains("The directory is not empty.") = False Then
                                    MsgBox(ex.Message & " : " & diFolderInfo.FullName & vbCrLf & vbCrLf & "Program Terminating")
                                    End
                                End If
                            End Try
                    End Select
                Next
            Catch ex As Exception
                blnTryAgain = True
            End Try
        End While

        MsgBox("Folders Cleared OK")

        Button2.Visible = True
        Application.DoEvents()

    End Sub

    Private Sub cmdCancelCopyOrMove_Click(sender As Object, e As EventArgs) Handles cmdCancelCopyOrMove.Click
        ' Only records the request in the shared flag; no work is stopped here.
        blnCancelCopyOrMove = True
    End Sub

    '
    'Get Extension Counts - Copied from free version - Determines the number and type of extensions present
    'Copied into here - March 31, 2023
    '
    Private Sub cmdCountExt_Click(sender As Object, e As EventArgs) Handles cmdCountExt.Click
        '
        'I want this to allow us to rip through a folder and count the number of incidences of each type of file extension.
        'Do not include folders.
        '
        Dim strReport As String
        Dim intTotalCount As Integer
        Dim intMostCharsInExt As Integer

        strReport = ""

        ' GetExtensionCounts relies on fresh arrays: a Nothing slot compares equal to "" and marks
        ' the end of the known extensions. This gives 501 slots, indexes 0 to 500.
        intExtTypeCnt = 0
        intTotalCount = 0
        ReDim astrExtName(500)
        ReDim aintExtCount(500)
        GetExtensionCounts(txtInputDir.Text)

        frmErrorMsg.lblErrorTitle.Text = "Extension Counts"
        frmErrorMsg.Text = "Extension Counts"

        intMostCharsInExt = 0
        '
        'Find longest extension so we can right justify the extension and line up the counts
        '
        For intCnt = 0 To intExtTypeCnt - 1
            ' The marker string stands for files without an extension; it is shown as a single
            ' dot.
            If astrExtName(intCnt) = ".blank3dl3ls0rj30oslkero2ldo4swlkj54367" Then
                astrExtName(intCnt) = "."
            End If
            If Len(astrExtName(intCnt)) > intMostCharsInExt Then
                intMostCharsInExt = Len(astrExtName(intCnt))
            End If
        Next
        '
        'Right justify the putput so that the folder names line up in the output when writing to screen
        '
        For intCnt = 0 To intExtTypeCnt - 1
            ' Pads each name with spaces on the right to the longest width, so the tab-separated
            ' counts line up. For example, with width 5, ".jpg" becomes ".jpg ".
            astrExtName(intCnt) = Mid(astrExtName(intCnt) + Space(intMostCharsInExt), 1, intMostCharsInExt)
        Next

        frmErrorMsg.txtErrorMsg.Text = ""
        For intCnt = 0 To intExtTypeCnt - 1
            strReport = strReport & astrExtName(intCnt) & vbTab & aintExtCount(intCnt) & vbCrLf
            intTotalCount += CDbl(aintExtCount(intCnt))
        Next

        ' Raising the width to at least 5 keeps Space from receiving a negative length when every
        ' extension is shorter than "Total".
        If intMostCharsInExt < 5 Then intMostCharsInExt = 5

        strReport = strReport & "Total" & Space(intMostCharsInExt - 5) & vbTab & intTotalCount.ToString

        frmErrorMsg.txtErrorMsg.Text = strReport

        frmErrorMsg.ShowDialog()
        cmdCountExt.Text = "Count Type and Number of Ext"
    End Sub

    Private Sub GetExtensionCounts(strParentDir)
        '
        'Modified 2022-11-14 5:01 pm - Changed Type to Byte to Type to Integer.
        'Copied 2022 Nov 13 from CopyOrMoveExtTest Project
        '
        'https://stackoverflow.com/questions/2910060/recursive-file-search-using-vb-net

        Dim DirectoryFileInfo As DirectoryInfo
        ' k is declared outside the search loop because its final value is the slot that is
        ' updated or filled after the loop.
        Dim k As Integer
        Dim blnExtAlreadyThere As Boolean
        Dim strExt As String
        strExt = ""

        ' If the subfolders cannot be listed, the error is shown and this folder is skipped, so
        ' its parent goes on with the next subfolder. An error from GetFiles is not caught here
        ' and goes to the caller.
        Try
            ' Subfolders are visited before this folder's own files, so the recursion is
            ' depth-first. Without chkIncludeSubfolders only the top folder's files are counted.
            For Each SubFolder As String In Directory.GetDirectories(strParentDir)
                If chkIncludeSubfolders.Checked Then
                    GetExtensionCounts(SubFolder)

                End If
                ' On cancel, the remaining subfolders are skipped, but this folder's files are
                ' still counted below.
                If blnCancelRun Then
                    CancelThisRun()
                    Exit For
                End If
            Next ' Subfolder
        Catch ex As Exception

            MsgBox(ex.Message)
            Exit Sub
        End Try

        DirectoryFileInfo = New DirectoryInfo(strParentDir)

        For Each MyFile As System.IO.FileInfo In DirectoryFileInfo.GetFiles
            blnExtAlreadyThere = False

            ' Lowercasing makes ".JPG" and ".jpg" count as one extension.
            strExt = LCase(MyFile.Extension)
            If strExt = "" Then
                strExt = ".blank3dl3ls0rj30oslkero2ldo4swlkj54367"
            End If

            Try
                ' A linear search stops at the first matching slot or at the first unused slot,
                ' which becomes the new entry.
                For k = 0 To UBound(astrExtName)
                    If astrExtName(k) = "" Then
                        'This extension not in array. Add this folder to the array
                        Exit For
                    End If
                    If strExt = astrExtName(k) Then
                        'This folder it alrady in array
                        blnExtAlreadyThere = True
                        Exit For
                    End If
                Next
            Catch ex As Exception

            End Try
            If blnExtAlreadyThere Then
                aintExtCount(k) = CDbl(aintExtCount(k)) + 1
            Else
                ' This is a new extension: it takes the unused slot found above, and the label
                ' shows progress while DoEvents keeps the window responsive.
                aintExtCount(k) = 1
                astrExtName(k) = strExt
                intExtTypeCnt += 1 'Count the number of types of extensions
                cmdCountExt.Text = " Counting... " & strExt
                Application.DoEvents()
            End If
        Next
    End Sub

    '
    'Enable Strict
    '

    Private Sub rbByFilename_CheckedChanged(sender As Object, e As EventArgs) Handles rbByFilename.CheckedChanged
        ' The guard stops settings from being rewritten while the form loads saved values into the
        ' controls.
        If Not blnInitializingProgram Then
            If rbByFilename.Checked Then
                My.Settings.rbEnableStrictDuplicateChecking = False
            Else
                ' Both radio handlers write the same setting, and each derives it from its own
                ' button, so either event stores a consistent value.
                My.Settings.rbEnableStrictDuplicateChecking = True
            End If
            My.Settings.Save()
        End If
    End Sub

    Private Sub rbStrict_CheckedChanged(sender As Object, e As EventArgs) Handles rbStrict.CheckedChanged
        '
        'Turn on enable strict duplicate checking.
        '
        If Not blnInitializingProgram Then
            If rbStrict.Checked Then
                My.Settings.rbEnableStrictDuplicateChecking = True
            Else
                My.Settings.rbEnableStrictDuplicateChecking = False
            End If
            My.Settings.Save()
        End If
    End Sub

    Private Sub chkUseDashes_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkUseDashes.CheckedChanged
        'Need to reset chk No Separator to make sure it is not set.

        If blnInitializingProgram Then Exit Sub

        ' UseDashes and NoSeparator are mutually exclusive. Clearing the other box raises its
        ' handler, which takes its Else branch and saves False again; the exchange ends there
        ' because unchecking never touches this box.
        If chkUseDashes.Checked Then
            My.Settings.UseDashes = True
            My.Settings.NoSeparator = False
            chkNoSeparator.Checked = False
        Else
            My.Settings.UseDashes = False
        End If
        My.Settings.Save()
    End Sub


    Private Sub chkNoSeparator_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoSeparator.CheckedChanged
        'Need to reset chk Use Dashes to make sure it is not set.

        If blnInitializingProgram Then Exit Sub

        ' Mirror of the dashes handler: checking this box clears UseDashes.
        If chkNoSeparator.Checked Then
            My.Settings.NoSeparator = True
            My.Settings.UseDashes = False
            chkUseDashes.Checked = False
        Else
            My.Settings.NoSeparator = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub chkDoNotCreateDuplicatesOfDuplicates_CheckedChanged(sender As Object, e As EventArgs) Handles chkDoNotCreateDuplicatesOfDuplicates.CheckedChanged
        'Nothing here
    End Sub

    Private Sub FormatThisStringIntoEqualColumnsForOutputAsAReport(ByRef strLines As String)
        'Nov 8, 2022 7:45 AM

        Dim strSplitLine() As String
        ' Widths are kept for at most eleven tab-separated columns, indexes 0 to 10.
        Dim aintColumnWidth(10) As Integer
        Dim intLineCnt As Integer
        Dim intBoxId As Integer
        Dim intThisNum As Integer
        Dim strLinesForSplit As String()

        intLineCnt = 0
        intBoxId = 0
        intThisNum = 0

        ' Line breaks are normalised to LF before splitting so CRLF and LF input give the same
        ' lines. strLines is then rebuilt from scratch as the output.
        strLinesForSplit = strLines.Replace(vbCrLf, vbLf).Split(vbLf)
        strLines = ""

        '
        'Split into strings, determine the largest chars in each column
        '
        For intLineCnt = 0 To strLinesForSplit.Count - 1
            strSplitLine = strLinesForSplit(intLineCnt).Split(vbTab)
            For intBoxId = 0 To strSplitLine.Count - 1
                ' Widths use trimmed text, so spaces already in a cell do not widen its column.
                intThisNum = Trim(strSplitLine(intBoxId)).Length
                If aintColumnWidth(intBoxId) < intThisNum Then
                    aintColumnWidth(intBoxId) = intThisNum
                End If
            Next
        Next
        '
        'Replace vTabs with enough spaces to make each column the same width.
        '
        Dim intSpacesNeeded As Integer
        For intLineCnt = 0 To strLinesForSplit.Count - 1
            strSplitLine = strLinesForSplit(intLineCnt).Split(vbTab)
            For intBoxId = 0 To strSplitLine.Count - 1
                ' Each cell is padded to its column width plus one space and followed by a tab.
                ' For example, with a width of 4, "ab" becomes "ab", three spaces and a tab. Every
                ' output line ends with CRLF, including a trailing empty input line.
                intSpacesNeeded = aintColumnWidth(intBoxId) - Trim(strSplitLine(intBoxId)).Length + 1
                strLines = strLines & Trim(strSplitLine(intBoxId)) & Space(intSpacesNeeded) & vbTab
            Next
            strLines = strLines & vbCrLf
        Next
    End Sub

    Private Sub chkIncludeSubfolders_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeSubfolders.CheckedChanged
        'Nov 8, 2022 6:40 pm
        If blnInitializingProgram Then Exit Sub
        My.Settings.chkIncludeSubfolders = chkIncludeSubfolders.Checked
        My.Settings.Save()
    End Sub

    Private Sub cmdDetailedReport_Click(sender As Object, e As EventArgs) Handles cmdDetailedReport.Click
        'Nov 3, 2022

        Dim strSummaryReport As String = ""

        ' The summary text arrives through the ByRef argument and is tab-separated, ready for the
        ' column formatter below.
        ReportingData.ReadSummaryReportIntoString(strSummaryReport)

        'Make the columns equal width
        FormatThisStringIntoEqualColumnsForOutputAsAReport(strSummaryReport)

        frmErrorMsg.Text = "Summary Report"
        frmErrorMsg.lblErrorTitle.Text = "Summary Report"
        frmErrorMsg.txtErrorMsg.Text = strSummaryReport
        frmErrorMsg.ShowDialog()

    End Sub

    Private Sub lbExt_Click1(sender As Object, e As EventArgs) Handles lbExt.Click
        ' Any setting value other than exactly "Pro" shows the information dialog each time this
        ' event fires.
        If My.Settings.ProOrFree <> "Pro" Then
            frmProVerInfo.ShowDialog()
        End If
    End Sub
    Private Sub lbExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbExt.SelectedIndexChanged
        If My.Settings.ProOrFree <> "Pro" Then
            frmProVerInfo.ShowDialog()
        End If
    End Sub

    Private Sub lbModel_Click1(sender As Object, e As EventArgs) Handles lbModel.Click
        If My.Settings.ProOrFree <> "Pro" Then
            frmProVerInfo.ShowDialog()
        End If
    End Sub

    Private Sub lbModelNoDate_Click(sender As Object, e As EventArgs) Handles lbModelNoDate.Click
        If My.Settings.ProOrFree <> "Pro" Then
            frmProVerInfo.ShowDialog()
        End If
    End Sub

    Private Sub DocumentationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocumentationToolStripMenuItem.Click
        Process.Start("https://www.norlevio.com/using-photomove-step-by-step/")
    End Sub

    Private Sub EnterRegistrationInfoToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles EnterRegistrationInfoToolStripMenuItem.Click
        frmIpnPwd.ShowDialog()
    End Sub

    Private Sub SendErrorBugReportToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles SendErrorBugReportToolStripMenuItem.Click
        Process.Start("mailto:support@norlevio.com")
    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAboutBox.ShowDialog()
    End Sub

    Private Sub AutoMoveToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles AutoMoveToolStripMenuItem.Click
        frmAutoMove.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without the normal form-closing sequence.
    ''' </summary>
    Private Sub EXitToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles EXitToolStripMenuItem.Click
        End
    End Sub

    Private Sub LinkLabel2_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Both link labels lead to the same details routine.
        ProVersionDetails()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ProVersionDetails()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base class dispose even if disposing the components throws;
        ' components is disposed only on an explicit Dispose call.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
