Option Strict Off
Option Explicit On

Imports System.IO
Imports System.ComponentModel

Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    Private Sub RunPHExifTool(ByVal strParentDir As Object)
        Dim strExifToolCmd As String

        Dim strExiftoolDir As String = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath)
        Dim strAppData As String = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
        lblCurrentExifDir.Text = strParentDir
        Application.DoEvents()
        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Try
                Threading.Thread.Sleep(100)
            Catch ex As Exception
                Application.DoEvents()
            End Try
            Application.DoEvents()
        Loop

        ' Be sure to change drives if necessary
        ' ------------------------------------------
        Dim strDriveA As String = ""
        If Mid(strParentDir, 2, 1) = ":" Then strDriveA = Mid(strParentDir, 1, 2)

        strExifToolCmd = ""
        If strDriveA > "" Then strExifToolCmd &= strDriveA & " & "

        strExifToolCmd &= "cd "

        strExifToolCmd &= Chr(34)
        strExifToolCmd += strParentDir
        strExifToolCmd &= Chr(34)
        strExifToolCmd &= " & "

        strExifToolCmd &= Chr(34)
        strExifToolCmd &= strExiftoolDir
        strExifToolCmd &= "\exiftool.exe"
        strExifToolCmd &= Chr(34)

        ' read EXIF
        strExifToolCmd &= " -Make"
        strExifToolCmd &= " -Model"
        strExifToolCmd &= " -Information"
        strExifToolCmd &= " -CreateDate"
        strExifToolCmd &= " -DateTimeOriginal"

        'set path and file
        strExifToolCmd &= " "
        strExifToolCmd &= Chr(34)

        Dim strTempParentDir As String
        strTempParentDir = strParentDir
        If Len(strTempParentDir) = 3 Then
            If Mid(strTempParentDir, 3, 1) = "\" Then
                strTempParentDir = strTempParentDir & "\"
            End If
        End If
        strExifToolCmd &= strTempParentDir
        strExifToolCmd &= Chr(34)
        'set output file
        strExifToolCmd &= " > "
        strExifToolCmd &= Chr(34)
        strExifToolCmd &= strAppData
        strExifToolCmd &= "\PhotoMoveOutput.txt"
        strExifToolCmd &= Chr(34)

        ' Windows 7 will not run the exiftool command from PhotoMove directly
        ' It complains that "Access is denied." on the camera card.
        ' We we have to use the command line intermediary and tell Windows
        ' to run the command line that runs the exiftool command
        ' That was the only way I could get it to run from PhotoMove on Windows 7
        strExifToolCmd = "cmd.exe /c " & strExifToolCmd
        strCommandLine = strExifToolCmd

        Application.DoEvents()
        Do While blnShelledOut = True
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop
        Application.DoEvents()

        If blnShelledOut = False Then
            blnShelledOut = True
            Application.DoEvents()

            BackgroundWorker1.RunWorkerAsync()
        End If

        Application.DoEvents()

    End Sub
    Private Sub ShellOutAndRunExifTool(ByRef strCommandLine As String)
        Try
            Shell(strCommandLine, AppWinStyle.Hide, True)
            blnShelledOut = False ' reset shellout switch

        Catch ex As Exception
            AddThisToErrorReport("Error when trying to shell out to exiftool.exe" & vbCrLf)
            AddThisToErrorReport(ex.Message & vbCrLf)
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ShellOutAndRunExifTool(strCommandLine)
    End Sub

    Private Sub cmdBrowseInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseInput.Click

        GroupBox4.Enabled = False
        fbdInput.SelectedPath = txtInputDir.Text
        fbdInput.ShowDialog()
        txtInputDir.Text = fbdInput.SelectedPath

    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click

        fbdOutput.SelectedPath = txtOutputDir.Text
        fbdOutput.ShowDialog()
        txtOutputDir.Text = fbdOutput.SelectedPath

    End Sub

    Private Sub txtInputDir_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInputDir.GotFocus
        txtInputDir.SelectionStart = txtInputDir.Text.Length
    End Sub

    Private Sub txtInputDir_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInputDir.TextChanged
        If blnInitializingProgram = False Then
            My.Settings.InputDir = txtInputDir.Text
            My.Settings.Save()
        End If

    End Sub
    Private Sub txtOutputDir_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOutputDir.TextChanged
        If blnInitializingProgram = False Then
            My.Settings.OutputDir = txtOutputDir.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub ParseSubFolders(ByVal strParentDir As String)
        If blnCancelRun Then
            CancelThisRun()
            Exit Sub
        End If

        ' pause while shelled out
        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop

        Dim strFolderPath As String
        Dim strFolderPathArray As String() = Nothing

        Try
            Application.DoEvents()

            strFolderPathArray = Directory.GetDirectories(strParentDir)

            For Each strFolderPath In strFolderPathArray
                ' this checks the subfolders of subfolders, etc., etc.
                If chkIncludeSubfolders.Checked Then ParseSubFolders(strFolderPath)
                If blnCancelRun Then
                    CancelThisRun()
                    Exit For
                End If
            Next
            Application.DoEvents()

        Catch ex As Exception
            Dim strEx As String
            Dim blnSkip As Boolean = False

            strEx = ex.ToString

            If InStr(strEx, "\My Music") > 0 Then
                ' Skip this folder, it's the "My Music" folder in the
                '   Windows XP Documents and Settings folder
                AddThisToErrorReport("Skipped file in \My Music. VB code needs to be fixed." & vbCrLf)
                AddThisToErrorReport(ex.Message & vbCrLf)
                blnSkip = True
            End If

            If InStr(strEx, "\My Videos") > 0 Then
                AddThisToErrorReport("Skipped file in \My Music. VB code needs to be fixed." & vbCrLf)
                AddThisToErrorReport(ex.Message & vbCrLf)
                blnSkip = True
            End If

            If InStr(strEx, "\My Pictures") > 0 Then
                AddThisToErrorReport("Skipped file in \My Music. VB code needs to be fixed." & vbCrLf)
                AddThisToErrorReport(ex.Message & vbCrLf)
                blnSkip = True
            End If

            If InStr(strEx, "\Documents and Settings\") > 0 Then
                AddThisToErrorReport("Skipped file in \Documents and Settings\. VB code needs to be fixed." & vbCrLf)
                AddThisToErrorReport(ex.Message & vbCrLf)
                blnSkip = True
            End If

            If InStr(strEx, "\AppData\Local\") > 0 Then
                ' This is a permissions problem in Windows 7
                ' Do I want to poke back into these folders
                ' Not at the moment, so don't output anything
                blnSkip = True
            End If

            If InStr(strEx, "The device is not ready") > 0 Then
                If blnSupressFurtherErrorMsgs = False Then
                    frmShowUserOnError.txtErrorMsg.Text = "Device not ready error." & vbCrLf & vbCrLf & "Please check your folder paths." & vbCrLf & vbCrLf & "You may need to insert your camera card."
                    frmShowUserOnError.txtErrorMsg.SelectionStart = 0
                    frmShowUserOnError.txtErrorMsg.SelectionLength = 0
                    frmShowUserOnError.ShowDialog()
                End If
                blnSkip = True

                ' I want to exit this sub and stop processing if we get to this error
                Exit Sub

            End If

            If InStr(strEx, "The file or directory is corrupted and unreadable") > 0 Then
                AddThisToErrorReport("The file or directory is corrupted and unreadable in " & strParentDir & vbCrLf & vbCrLf & "Please check your folder paths." & vbCrLf)
                AddThisToErrorReport(ex.Message & vbCrLf)
                If blnSupressFurtherErrorMsgs = False Then
                    frmShowUserOnError.txtErrorMsg.Text = "The file or directory is corrupted and unreadable in " & strParentDir & vbCrLf & vbCrLf & "Please check your folder paths."
                    frmShowUserOnError.txtErrorMsg.SelectionStart = 0
                    frmShowUserOnError.txtErrorMsg.SelectionLength = 0
                    frmShowUserOnError.ShowDialog()
                End If
                blnSkip = True
                ' I want to exit this sub and stop processing if we get to this error
                Exit Sub
            End If

            If InStr(strEx, "Illegal characters in path") > 0 Then
                AddThisToErrorReport("Illegal characters in this path:" & vbCrLf)
                AddThisToErrorReport("[" & strParentDir & "]" & vbCrLf & vbCrLf)
                If blnSupressFurtherErrorMsgs = False Then
                    frmShowUserOnError.txtErrorMsg.Text = "Illegal characters in this path:" & vbCrLf & "[" & strParentDir & "]"
                    frmShowUserOnError.txtErrorMsg.SelectionStart = 0
                    frmShowUserOnError.txtErrorMsg.SelectionLength = 0
                    frmShowUserOnError.ShowDialog()
                End If
                blnSkip = True
                ' I want to exit this sub and stop processing if we get to this error
                Exit Sub
            End If

            If InStr(strEx, "\.Thumbnails") > 0 Then
                ' Ignore this error message
                ' I have no idea why, but ExifTool just doesn't work in
                ' in \Thumbnails folder (problem in camera)
                blnSkip = True
                Exit Sub
            End If

            If blnSkip = False Then
                ' Report any other errors so that I can see what's causing the problem
                AddThisToErrorReport("Parsing Subfolder Error:" & vbCrLf)
                AddThisToErrorReport("Value of strEx: [" & strEx & "]" & vbCrLf)
                AddThisToErrorReport(ex.Message & vbCrLf & vbCrLf)
                AddThisToErrorReport("This is the folder PM was trying to access: " & strParentDir & vbCrLf & vbCrLf)
                If blnSupressFurtherErrorMsgs = False Then
                    frmShowUserOnError.txtErrorMsg.Text = "Unhandled error:" & vbCrLf & vbCrLf & ex.Message
                    frmShowUserOnError.txtErrorMsg.SelectionStart = 0
                    frmShowUserOnError.txtErrorMsg.SelectionLength = 0
                    frmShowUserOnError.ShowDialog()
                End If
                blnSkip = True
                ' I want to exit this sub and stop processing if we get to this error
                Exit Sub
            End If
            ' A skipped folder's files are not listed either.
            If blnSkip Then Exit Sub
        End Try

        If blnCancelRun Then
            CancelThisRun()
            Exit Sub
        End If

        lngAllFilesLookedAtTypeCnt += Directory.GetFiles(strParentDir).Length
        lblAllFilesCount.Text = lngAllFilesLookedAtTypeCnt.ToString()

        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop

        ' Get EXIF Date and move data for this folder
        RunPHExifTool(strParentDir)

        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop

        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop

        ' record Exif date and move data
        ReadThePhotoMoveOutputTextFile()

        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop

    End Sub

    Private Sub ReadThePhotoMoveOutputTextFile()
        ' ---------------------------------------
        ' This method reads the ExifTool output data and formats it in vb.NET
        ' ---------------------------------------

        Dim strAppData As String = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
        Dim srInExiftoolData As IO.StreamReader
        Dim strReadTextLineOrig As String
        Dim strReadTextLineLCase As String

        Dim strFileNameWithPath As String = ""
        Dim blnLineHandled As Boolean = False
        Dim strFilenameExtension As String = ""
        Dim strTimeFormatted As String = ""
        Dim strExifDateTimeOriginalFormatted As String = ""
        Dim strCreateDateFormatted As String = ""
        Dim strModelFormatted As String = ""
        Dim strEastmanKodakModelFormatted As String = ""
        Dim strMfr As String = ""
        Dim strInformation As String = ""
        Dim strModelWithOutDate As String = ""
        Dim intStrLength As Integer
        Dim intLineNbr As Integer = 0

        Application.DoEvents()
        Do While blnShelledOut = True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop

        Try
            ' Create an instance of StreamReader to read from a file. 
            srInExiftoolData = My.Computer.FileSystem.OpenTextFileReader(strAppData & "\" & "PhotoMoveOutput.txt", System.Text.Encoding.Default)

        Catch ex As Exception
            ' Let the user know what went wrong. 
            AddThisToErrorReport("Could not open the \PhotoMoveOutput.txt file. ExifTool blocked?" & vbCrLf)
            AddThisToErrorReport(ex.Message & vbCrLf)
            Exit Sub

        End Try

        Dim strOutputLine As String

        ' BEGIN while not EOF
        ' ----------------------
        strReadTextLineOrig = srInExiftoolData.ReadLine()
        Dim blnDateIsValid As Boolean = False
        Dim blnIsMovFile As Boolean = False

        Dim strTagFormatted As String = Trim(Mid(strReadTextLineOrig, 1, 32))

        Do While (Not strReadTextLineOrig Is Nothing)
            blnLineHandled = False

            ' record number of lines going through code in case there is an infinite loop in the code
            intLineNbr = intLineNbr + 1

            If Microsoft.VisualBasic.Left(strReadTextLineOrig, 9) = "======== " Then

                ' strTagFormatted drives the action in the next Select sub
                ' "Skip" means that we don't want to see this line going through the Select routine
                strTagFormatted = "Skip"    ' skip this line, 5/30/12

                strFileNameWithPath = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 9))
                Dim myFile As System.IO.FileInfo
                myFile = My.Computer.FileSystem.GetFileInfo(strFileNameWithPath)

                Dim strFileNameDir As String = myFile.DirectoryName
                Dim strFilename As String = myFile.Name

                strReadTextLineLCase = LCase(strReadTextLineOrig)
                intStrLength = Len(strReadTextLineLCase) - InStrRev(strReadTextLineLCase, ".")

                ' look for file with no extension to see 
                '   if they are being picked up
                If intStrLength = 0 Then
                    AddThisToErrorReport(vbCrLf & "----- UNHANDLED ERROR IN PhotoMove CODE -----" & vbCrLf)
                    AddThisToErrorReport("No filename extension found for this PhotoMoveOutput.txt line:" & vbCrLf)
                    AddThisToErrorReport(strReadTextLineLCase & vbCrLf & vbCrLf)
                End If

                strFilenameExtension = Microsoft.VisualBasic.Right(strReadTextLineLCase, intStrLength)

                ' This code works for all Raw file types (but not MOV)

                If strFilenameExtension = "lnkon4r3h" Then
                    lngAllImgTypeCnt += 1
                    blnIsMovFile = True
                    GoTo NextSectionOfCode
                Else
                    strFilenameExtension = strFilenameExtension & "|"
                End If

                If InStr(strExtensions, strFilenameExtension) = 0 Then
                    strExtensions = strExtensions & strFilenameExtension
                End If
                lngAllImgTypeCnt += 1

NextSectionOfCode:
                lblAllImageCnt.Text = lngAllImgTypeCnt.ToString

                blnLineHandled = True

            End If

            If InStr(strReadTextLineOrig, "directories scanned") > 0 Then
                ' This is the last line in scan of folder
                ' see if dates need to be input code 
                strTagFormatted = "Skip"    ' skip this line, 5/30/12

            End If

            If InStr(strReadTextLineOrig, "image files read") > 0 Then
                ' This is the last line in scan of folder
                ' see if dates need to be input code 
                strTagFormatted = "Skip"    ' skip this line, 5/30/12

            End If

            If InStr(strReadTextLineOrig, "could not be read") > 0 Then
                ' This is the last line in scan of folder
                ' see if dates need to be input code 
                strTagFormatted = "Skip"
            End If

            '--------------------------start date code --------------------------------

            Select Case strTagFormatted

                Case "Skip"
                    blnLineHandled = True
                    ' if Skip then do nothing

                Case "Date/Time Original", "Date Time Original"   ' strTagFormatted will be "Date/Time Original" or "Date Time Original"
                    strExifDateTimeOriginalFormatted = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 34))
                    blnLineHandled = True

                Case "Create Date"
                    strCreateDateFormatted = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 34))
                    blnLineHandled = True

                Case "Model"
                    strModelFormatted = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 34))
                    strModelFormatted = strModelFormatted.Replace("*", "~")
                    strModelFormatted = strModelFormatted.Replace("|", "!")
                    blnLineHandled = True


                Case "Camera Model Name"
                    strEastmanKodakModelFormatted = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 34))
                    strEastmanKodakModelFormatted = strEastmanKodakModelFormatted.Replace("*", "~")
                    strEastmanKodakModelFormatted = strEastmanKodakModelFormatted.Replace("|", "!")
                    blnLineHandled = True


                Case "Information"
                    strInformation = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 34))
                    strInformation = strInformation.Replace("*", "~")
                    strInformation = strInformation.Replace("|", "!")
                    blnLineHandled = True


                Case "Make"
                    strMfr = Trim(Microsoft.VisualBasic.Right(strReadTextLineOrig, Len(strReadTextLineOrig) - 34))
                    strMfr = strMfr.Replace("*", "~")
                    strMfr = strMfr.Replace("|", "!")

                    blnLineHandled = True


                Case Else
                    ' Error if you get to the Case Else
                    MsgBox("T43FP: Invalid Tag Name")


            End Select

            If blnLineHandled = False Then
                ' Unhandled Error
                ' At some point in the development of this code
                ' I should try to integrate this into the error routine.
                AddThisToErrorReport("THIS LINE NOT HANDLED: " & strReadTextLineOrig & vbCrLf & "Line Number: " & intLineNbr.ToString & vbCrLf)
                MsgBox("THIS LINE NOT HANDLED: " & strReadTextLineOrig & vbCrLf & "Line Number: " & intLineNbr.ToString)
            End If


            strOutputLine = ""


            ' read the next line
            ' ---------------------------
            strReadTextLineOrig = srInExiftoolData.ReadLine()


            ' this line checks to see if you're moving onto a new file
            ' if you are, the variable strFileNameWithPath is set
            ' that first line (delineated by contains the full path for the file to be
            '   modified
            ' This modification is done for each file
            ' The loop to the next line means that you're moving on to another file
            If Microsoft.VisualBasic.Left(strReadTextLineOrig, 9) = "======== " Or InStr(strReadTextLineOrig, "directories scanned") > 0 Then

                ' If we've just made changes to a file and we're moving onto another 
                '   file, then make changes to the file stored in the variable
                '   strFileNameWithPath
                ' Store this to the _AllExif.txt file for archival purposes (and in case
                '   we need to reconstruct a photo with a bonehead mistake in it)
                ' ---------------------------

                ' Look for the string in the next line of text
                ' The presence of the string means that you're moving onto another file,
                '   so you need to process the one you're coming off of
                ' ----------------------

                blnIsMovFile = False

                strModelFormatted = strModelFormatted.Replace("*", "~")
                strMfr = strMfr.Replace("*", "~")

                strModelFormatted = strModelFormatted.Replace("|", "~")
                strMfr = strMfr.Replace("|", "~")

                ' depending on the camera model, there are only five possible fields
                ' I want to consolidate those fields into one

                If strModelFormatted = "" Then
                    strModelFormatted = strEastmanKodakModelFormatted ' The Canon name
                    If strModelFormatted = "" Then
                        strModelFormatted = strInformation ' The Eastman Kodak (Kodak) name
                        If strModelFormatted = "" Then
                            If strMfr > "" Then
                                strModelFormatted = "Mfr- " & strMfr
                            Else
                                strModelFormatted = "No Model Info"
                            End If
                        End If
                    End If
                End If

                strModelFormatted = strModelFormatted.Replace("/", "-")
                strModelFormatted = strModelFormatted.Replace("\", "-")
                ' Add a new character array containing the invalid characters.
                Dim invalidChars As Char() = System.IO.Path.GetInvalidPathChars()

                ' replace any invalid character in the incoming file
                For Each invalidChar As Char In invalidChars

                    If InStr(strModelFormatted, invalidChar) > 0 Then
                        strModelFormatted = strModelFormatted.Replace(invalidChar, "")
                    End If

                Next

                If strExifDateTimeOriginalFormatted = "" Then
                    strExifDateTimeOriginalFormatted = strCreateDateFormatted
                End If

                If strExifDateTimeOriginalFormatted > "" Then
                    CheckThatThisIsAValidDateAndTime(strExifDateTimeOriginalFormatted, blnDateIsValid, strTimeFormatted)
                Else
                    ' This is a special case that creates the 
                    '   "MakeAndModelNoExifDate.txt" file.
                    strExifDateTimeOriginalFormatted = "0000:00:00"
                    strTimeFormatted = "00:00:00"
                    blnDateIsValid = False
                End If

                If blnDateIsValid Then
                    ' build string to write to ..._AllWithDates.txt file
                    ' build string to write to ..._AllWithDates.txt file
                    ' build string to write to ..._AllWithDates.txt file
                    ' build string to write to ..._AllWithDates.txt file

                    strOutputLine = strFileNameWithPath & "|"
                    strOutputLine = strOutputLine & strMfr & "|"

                    strOutputLine = strOutputLine & strModelFormatted & "|"
                    strOutputLine = strOutputLine & strExifDateTimeOriginalFormatted & "|"
                    strOutputLine = strOutputLine & strTimeFormatted
                    ' Determine whether you need to start a new file
                    ' You need to start a new file if the file does not exist
                    If Not (File.Exists(strPathToAllExifFiles)) Then
                        ' Create a file to write to.
                        Using sw As StreamWriter = File.CreateText(strPathToAllExifFiles)
                            sw.WriteLine(strOutputLine)
                        End Using
                    Else
                        ' This text is always added, making the file longer over time
                        ' if it is not deleted.
                        Using sw As StreamWriter = File.AppendText(strPathToAllExifFiles)
                            sw.WriteLine(strOutputLine)
                        End Using
                    End If

                    ' build string to write to ..._Filenames.txt file
                    ' build string to write to ..._Filenames.txt file
                    ' build string to write to ..._Filenames.txt file
                    ' build string to write to ..._Filenames.txt file
                    strOutputLine = strOutputLine & "*"
                    If InStr(strExtensionsWithDate, strFilenameExtension) = 0 Then
                        strExtensionsWithDate = strExtensionsWithDate & strFilenameExtension
                    End If
                    strOutputLine = strFileNameWithPath & vbTab
                    strOutputLine = strOutputLine & strMfr & vbTab

                    strOutputLine = strOutputLine & strModelFormatted & vbTab
                    strOutputLine = strOutputLine & strExifDateTimeOriginalFormatted & vbTab
                    strOutputLine = strOutputLine & strTimeFormatted

                    ' Determine whether you need to start a new file
                    ' You need to start a new file if the file does not exist
                    If Not (File.Exists(strPathToFilenamesWithValidExifDates)) Then
                        ' Create a file to write to.
                        Using sw As StreamWriter = File.CreateText(strPathToFilenamesWithValidExifDates)
                            sw.WriteLine(strOutputLine)
                        End Using
                    Else
                        ' This text is always added, making the file longer over time
                        ' if it is not deleted.
                        Using sw As StreamWriter = File.AppendText(strPathToFilenamesWithValidExifDates)
                            sw.WriteLine(strOutputLine)
                        End Using
                    End If
                    lngImgWithDateCnt = lngImgWithDateCnt + 1
                End If

                If blnDateIsValid = False Then

                    ' build string to write to ..._Filenames_BadExifDate.txt file
                    ' build string to write to ..._Filenames_BadExifDate.txt file
                    ' build string to write to ..._Filenames_BadExifDate.txt file
                    ' build string to write to ..._Filenames_BadExifDate.txt file
                    ' build string to write to ..._Filenames_BadExifDate.txt file

                    If InStr(strExtensionsWithOutDate, strFilenameExtension) = 0 Then
                        strExtensionsWithOutDate = strExtensionsWithOutDate & strFilenameExtension
                    End If
                    strModelWithOutDate = strModelFormatted & "|"
                    If InStr("|" & strModelsWithOutDate, "|" & strModelWithOutDate) = 0 Then
                        strModelsWithOutDate = strModelsWithOutDate & strModelWithOutDate
                    End If

                    strOutputLine = strFileNameWithPath & vbTab
                    strOutputLine = strOutputLine & strMfr & vbTab

                    strOutputLine = strOutputLine & strModelFormatted & vbTab
                    strOutputLine = strOutputLine & strExifDateTimeOriginalFormatted & vbTab
                    strOutputLine = strOutputLine & strTimeFormatted


                    ' Determine whether you need to start a new file
                    ' You need to start a new file if the file does not exist
                    If Not (File.Exists(strPathToFilenamesWithOutValidExifDates)) Then
                        ' Create a file to write to.
                        Using sw As StreamWriter = File.CreateText(strPathToFilenamesWithOutValidExifDates)
                            sw.WriteLine(strOutputLine)
                        End Using
                    Else
                        ' This text is always added, making the file longer over time
                        ' if it is not deleted.
                        Using sw As StreamWriter = File.AppendText(strPathToFilenamesWithOutValidExifDates)
                            sw.WriteLine(strOutputLine)
                        End Using
                    End If
                    lngImgWithBadDateCnt = lngImgWithBadDateCnt + 1

                End If

                ' Get ready to process the next line of text read in
                ' ---------------------------
                strTimeFormatted = ""
                strExifDateTimeOriginalFormatted = ""
                strModelFormatted = ""
                strEastmanKodakModelFormatted = ""
                strMfr = ""
                strInformation = ""
                strCreateDateFormatted = ""

            Else    ' normal processing for strReadTextLineOrig

                If blnIsMovFile Then
                    strReadTextLineOrig = "Skip"
                End If
            End If

            ' Get ready to process the next line of text read in
            ' ---------------------------
            ' strTagFormatted drives the action in the next Select sub
            strTagFormatted = Trim(Mid(strReadTextLineOrig, 1, 32))

            blnDateIsValid = False
        Loop    ' loop while not EOF

        lblExifImageCnt.Text = lngImgWithDateCnt.ToString()
        lblBadExifImageCnt.Text = lngImgWithBadDateCnt.ToString()

        ' Close the file and release all resources.
        srInExiftoolData.Close()

    End Sub
    Private Sub CheckThatThisIsAValidDateAndTime(ByRef strDate As String, ByRef blnDateIsOk As Boolean, ByRef strTimeFormatted As String)
        Dim intSpaceIndex As Integer
        Dim strTempDate As String
        Dim dtTempDate As Date

        blnDateIsOk = True
        ' Find the space between the date and time
        intSpaceIndex = InStr(strDate, " ")
        If intSpaceIndex > 0 Then
            strTempDate = Microsoft.VisualBasic.Mid(strDate, 1, intSpaceIndex - 1)
            strTimeFormatted = Microsoft.VisualBasic.Mid(strDate, intSpaceIndex + 1, Len(strDate) - intSpaceIndex)
        Else
            strTempDate = strDate
            strTimeFormatted = "00:00:00"
        End If

        strTempDate = strTempDate.Replace(":", "/")

        If IsDate(strTempDate) Then
            dtTempDate = CDate(strTempDate)
            strDate = Format(dtTempDate, "yyyy:" & "MM:" & "dd")
        Else
            strDate = "0000:00:00"
            blnDateIsOk = False
        End If

        intSpaceIndex = InStr(strTimeFormatted, "-")
        If intSpaceIndex > 0 Then
            strTimeFormatted = Mid(strTimeFormatted, 1, intSpaceIndex - 1)
        End If

        If IsDate(strTimeFormatted) = False Then
            strTimeFormatted = "00:00:00"
        End If

    End Sub

    Private Sub cmdFindPhotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindPhotos.Click

        Dim blnNoImages As Boolean

        '  These lines are used to show the tab control
        TabControl1.Visible = True
        TabControl1.Enabled = True
        cmdDetailedReport.Enabled = False
        Application.DoEvents()
        ClickTheFindButton(blnNoImages)

    End Sub

End Class
