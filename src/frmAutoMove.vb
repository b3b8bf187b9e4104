Public Class frmAutoMove

    ''' <summary>
    ''' Set while Load copies saved settings into the controls, so the CheckedChanged handlers don't
    ''' write those same values back. The TextChanged handlers don't check it and simply store the
    ''' loaded text again.
    ''' </summary>
    Dim blnInitializingForm As Boolean = True
    ''' <summary>
    ''' Running count for one run across all five watch folders. It is reset at the start of each
    ''' run and only shown once every folder is done.
    ''' </summary>
    Dim intFileCount As Integer = 0

    Private Sub frmAutoMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        blnInitializingForm = True

        lblInfo.Visible = False

        'These load the persistent settings from the application settings

        'Text of the Watch folders
        txtAutoWatch01.Text = My.Settings.AutoMoveWatch01
        txtAutoWatch02.Text = My.Settings.AutoMoveWatch02
        txtAutoWatch03.Text = My.Settings.AutoMoveWatch03
        txtAutoWatch04.Text = My.Settings.AutoMoveWatch04
        txtAutoWatch05.Text = My.Settings.AutoMoveWatch05

        'Text of the destination folder
        txtAutoDestination.Text = My.Settings.AutoMoveDestination

        'Radio button choices of copy vs. move
        If My.Settings.rbCopy Then
            rbCopy.Checked = True
        Else
            rbMove.Checked = True
        End If

        'Select autorun automove on application startup
        chkAutoRunAutoMove.Checked = My.Settings.chkAutoRunAutoMove

        'Prompt before automatically running auto-move at startup
        If chkAutoRunAutoMove.Checked Then
            chkPromptBeforeRunningAutoMove.Visible = True
        Else
            chkPromptBeforeRunningAutoMove.Visible = False
        End If

        chkPromptBeforeRunningAutoMove.Checked = My.Settings.chkPromptBeforeRunningAutoMove

        cmdExecuteAutoMove.Visible = True
        cmdClose.Focus()

        blnInitializingForm = False

        'Check if we are starting up in automove autostart mode
        Application.DoEvents()
        If My.Settings.blnAutomaticallyDoAutoMoveOnStartup Then
            ' The flag is cleared before the run, so reopening the form in the same session
            ' won't start another run. The cleared value is written to disk on close, along with
            ' the other settings. The run is called directly, as the form is not visible yet.
            My.Settings.blnAutomaticallyDoAutoMoveOnStartup = False
            AutomaticallyRunAndProcessAutoMove(True)
        End If


    End Sub

    Private Sub frmAutoMove_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles MyBase.FormClosing

        'Save the persistent settings
        My.Settings.Save()

    End Sub


    Private Sub cmdChooseAutoWatch01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseAutoWatch01.Click

        'Choose the Watch folder for autocopy/automove

        frmPhotoMove.fbdInput.SelectedPath = txtAutoWatch01.Text
        ' The result isn't checked. On cancel, SelectedPath keeps the current text, so the box
        ' stays as it was.
        frmPhotoMove.fbdInput.ShowDialog()
        txtAutoWatch01.Text = frmPhotoMove.fbdInput.SelectedPath
    End Sub

    Private Sub txtAutoWatch01_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoWatch01.TextChanged
        ' The box keeps the text as typed, so a space inside a path can be entered; the setting
        ' gets it trimmed. The setting changes in memory on every edit and is saved to disk only
        ' when the form closes.
        My.Settings.AutoMoveWatch01 = Trim(txtAutoWatch01.Text)
    End Sub

    Private Sub cmdChooseAutoWatch02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseAutoWatch02.Click

        'Choose the Watch folder for autocopy/automove

        frmPhotoMove.fbdInput.SelectedPath = txtAutoWatch02.Text
        frmPhotoMove.fbdInput.ShowDialog()
        txtAutoWatch02.Text = frmPhotoMove.fbdInput.SelectedPath
    End Sub

    Private Sub txtAutoWatch02_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoWatch02.TextChanged
        My.Settings.AutoMoveWatch02 = Trim(txtAutoWatch02.Text)
    End Sub
    Private Sub cmdChooseAutoWatch03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseAutoWatch03.Click

        'Choose the Watch folder for autocopy/automove

        frmPhotoMove.fbdInput.SelectedPath = txtAutoWatch03.Text
        frmPhotoMove.fbdInput.ShowDialog()
        txtAutoWatch03.Text = frmPhotoMove.fbdInput.SelectedPath
    End Sub

    Private Sub txtAutoWatch03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoWatch03.TextChanged
        My.Settings.AutoMoveWatch03 = Trim(txtAutoWatch03.Text)
    End Sub

    Private Sub txtAutoWatch04_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoWatch04.TextChanged
        My.Settings.AutoMoveWatch04 = Trim(txtAutoWatch04.Text)
    End Sub

    Private Sub cmdChooseAutoWatch04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseAutoWatch04.Click

        'Choose the Watch folder for autocopy/automove

        frmPhotoMove.fbdInput.SelectedPath = txtAutoWatch04.Text
        frmPhotoMove.fbdInput.ShowDialog()
        txtAutoWatch04.Text = frmPhotoMove.fbdInput.SelectedPath
    End Sub
    Private Sub txtAutoWatch05_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoWatch05.TextChanged
        My.Settings.AutoMoveWatch05 = Trim(txtAutoWatch05.Text)
    End Sub

    Private Sub cmdChooseAutoWatch05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseAutoWatch05.Click

        'Choose the Watch folder for autocopy/automove

        frmPhotoMove.fbdInput.SelectedPath = txtAutoWatch05.Text
        frmPhotoMove.fbdInput.ShowDialog()
        txtAutoWatch05.Text = frmPhotoMove.fbdInput.SelectedPath
    End Sub


    Private Sub cmdChooseAutoDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseAutoDestination.Click

        'Choose the destination folder for autocopy/automove

        frmPhotoMove.fbdInput.SelectedPath = txtAutoDestination.Text
        frmPhotoMove.fbdInput.ShowDialog()
        txtAutoDestination.Text = frmPhotoMove.fbdInput.SelectedPath
    End Sub

    Private Sub txtAutoDestination_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoDestination.TextChanged
        My.Settings.AutoMoveDestination = Trim(txtAutoDestination.Text)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        'Exit the form
        Me.Close()
    End Sub

    Private Sub rbCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCopy.CheckedChanged

        ' Only the button that becomes checked writes both flags. The event for the one being
        ' cleared is ignored, so each switch writes the settings once.
        If blnInitializingForm Then Exit Sub

        If rbCopy.Checked Then
            My.Settings.rbCopy = True
            My.Settings.rbMove = False
        End If
    End Sub

    Private Sub rbMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMove.CheckedChanged

        If blnInitializingForm Then Exit Sub

        If rbMove.Checked Then
            My.Settings.rbCopy = False
            My.Settings.rbMove = True
        End If
    End Sub

    Private Sub chkAutoRunAutoMove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoRunAutoMove.CheckedChanged

        If blnInitializingForm Then Exit Sub
        My.Settings.chkAutoRunAutoMove = chkAutoRunAutoMove.Checked

        If chkAutoRunAutoMove.Checked Then
            chkPromptBeforeRunningAutoMove.Visible = True
        Else
            chkPromptBeforeRunningAutoMove.Visible = False
        End If

    End Sub
    Private Sub chkPromptBeforeRunningAutoMove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPromptBeforeRunningAutoMove.CheckedChanged
        If blnInitializingForm Then Exit Sub
        My.Settings.chkPromptBeforeRunningAutoMove = chkPromptBeforeRunningAutoMove.Checked
    End Sub

    ''' <summary>
    ''' With blnGoAhead False this is a dry run that only counts what would be copied or moved. The
    ''' destination is checked first, and if it's invalid no watch folder is touched.
    ''' </summary>
    Private Sub AutomaticallyRunAndProcessAutoMove(ByVal blnGoAhead As Boolean)

        Dim strFolder As String
        Dim strDest As String
        Dim blnOK As Boolean = False

        'Execute the copy or the move
        intFileCount = 0

        lblInfo.Visible = True

        strDest = Trim(txtAutoDestination.Text)
        lblInfo.Text = "Validating Destination Folder: " & strDest
        Application.DoEvents()
        ValidateThisFolder(strDest, blnOK) 'Check for the validity of the destination folder
        If Not blnOK Then
            MsgBox("Invalid Destination Folder: " & strDest)
            Exit Sub
        End If

        strFolder = Trim(txtAutoWatch01.Text)
        ' A string comparison that is true for any non-empty text, so blank watch boxes are
        ' skipped.
        If strFolder > "" Then
            AutoMoveOrCopy(strFolder, strDest, blnGoAhead)
        End If

        strFolder = Trim(txtAutoWatch02.Text)
        If strFolder > "" Then
            AutoMoveOrCopy(strFolder, strDest, blnGoAhead)
        End If

        strFolder = Trim(txtAutoWatch03.Text)
        If strFolder > "" Then
            AutoMoveOrCopy(strFolder, strDest, blnGoAhead)
        End If
        strFolder = Trim(txtAutoWatch04.Text)
        If strFolder > "" Then
            AutoMoveOrCopy(strFolder, strDest, blnGoAhead)
        End If
        strFolder = Trim(txtAutoWatch05.Text)
        If strFolder > "" Then
            AutoMoveOrCopy(strFolder, strDest, blnGoAhead)
        End If

        If rbCopy.Checked Then
            If blnGoAhead Then
                lblInfo.Text = intFileCount.ToString & " Files Copied"
            Else
                lblInfo.Text = intFileCount.ToString & " Files To Be Copied"
            End If
        Else
            If blnGoAhead Then
                lblInfo.Text = intFileCount.ToString & " Files Moved"
            Else
                lblInfo.Text = intFileCount.ToString & " Files To Be Moved"
            End If
        End If
        If intFileCount = 0 Then
            ' Added whenever the count is zero, in move mode as well as copy mode.
            lblInfo.Text = lblInfo.Text & " - No new files found."
        End If

        cmdClose.Focus()

    End Sub


    ''' <summary>
    ''' Handles only the files directly in strSrc, not its subfolders. An invalid source shows a
    ''' message and returns, and the caller then goes on to the next watch folder. On the first copy
    ''' or move error the remaining files in this folder are skipped. intFileCount keeps the files
    ''' already counted.
    ''' </summary>
    Private Sub AutoMoveOrCopy(ByVal strSrc As String,
                  ByVal strDest As String,
         ByVal blnGoAhead As Boolean)

        Dim strFileName As String
        Dim strDestinationFile As String
        Dim blnOK As Boolean = False
        lblInfo.Text = "Validating Source Folder: " & strSrc
        Application.DoEvents()
        ValidateThisFolder(strSrc, blnOK) 'Check for the validity of the Source folder
        If Not blnOK Then
            MsgBox("Invalid Source Folder: " & strSrc)
            Exit Sub
        End If

        Dim diSource As New System.IO.DirectoryInfo(strSrc)

        Dim allFiles() As System.IO.FileInfo = diSource.GetFiles() 'GetFiles retrieves only actual files
        Dim objFileInfo As System.IO.FileInfo
        For Each objFileInfo In allFiles
            ' Lower-cased so desktop.ini is skipped whatever its case.
            strFileName = LCase(objFileInfo.Name)
            If strFileName = "desktop.ini" Then
                'DON'T COPY DESKTOP.INI FILES
            Else
                If rbCopy.Checked Then 'We need to copy the file, but only if the destination doesn't already exist
                    Try
                        ' Windows accepts "/" as a separator, so "D:\Pics" & "/" & "a.jpg" gives
                        ' the usable path "D:\Pics/a.jpg".
                        strDestinationFile = strDest & "/" & objFileInfo.Name
                        If My.Computer.FileSystem.FileExists(strDestinationFile) Then
                            'DO NOT COPY IF THE FILE ALREADY EXISTS just don't increment the counter
                        Else
                            ' Counted in a dry run too, so the preview matches a real run. If a
                            ' file of the same name appears after the check, the copy throws
                            ' instead of overwriting it.
                            If blnGoAhead Then My.Computer.FileSystem.CopyFile(objFileInfo.FullName, strDestinationFile, False) '(Don't overwrite existing files)
                            intFileCount += 1
                        End If

                    Catch ex As Exception
                        MsgBox("AutoMove copy error: " & ex.Message)
                        Exit Sub
                    End Try
                Else
                    Try

                        ' Overwrite is False, so a file of the same name in the destination stops
                        ' this folder's move with the message below. A dry run counts every file.
                        If blnGoAhead Then My.Computer.FileSystem.MoveFile(objFileInfo.FullName, strDest & "/" & objFileInfo.Name, False)
                        intFileCount += 1

                    Catch ex As Exception
                        MsgBox("AutoMove move error: " & ex.Message)
                        Exit Sub
                    End Try
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The result comes back through blnOK. An empty or unreachable path leaves it False.
    ''' </summary>
    Private Sub ValidateThisFolder(ByVal strFolder As String, ByRef blnOK As Boolean)

        'This routine validates a folder and returns the validation boolean argument as true if it's valid.

        blnOK = False

        If My.Computer.FileSystem.DirectoryExists(strFolder) Then
            blnOK = True
        End If

    End Sub

    Private Sub cmdExecuteAutoMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExecuteAutoMove.Click
        AutomaticallyRunAndProcessAutoMove(True)
    End Sub

    Private Sub cmdCheckForFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckForFiles.Click
        AutomaticallyRunAndProcessAutoMove(False)
    End Sub

#Region "Open Watch Folder"

    Public Function ThisIsAValidAndActivePath(ByVal strPath As String) As Boolean
        ' False for an empty path as well as a missing one, so an unset box shows the message
        ' instead of starting a process.
        If System.IO.Directory.Exists(strPath) Then
            'This path is valid
            Return True
        Else
            'This path is not valid
            Return False
        End If
    End Function
    Public Sub OpenThisFolder(ByVal strPath As String)

        If ThisIsAValidAndActivePath(strPath) Then
            ' A folder path passed to Process.Start opens in the Windows shell's folder view.
            System.Diagnostics.Process.Start(strPath)
        Else
            MsgBox("Folder Path is Not Set or Connected or is Invalid")
        End If

    End Sub

    Private Sub cmdOpenFolder01_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdOpenFolder01.Click
        OpenThisFolder(txtAutoWatch01.Text)
    End Sub
    Private Sub cmdOpenFolder02_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdOpenFolder02.Click
        OpenThisFolder(txtAutoWatch02.Text)
    End Sub

    Private Sub cmdOpenFolder03_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdOpenFolder03.Click
        OpenThisFolder(txtAutoWatch03.Text)
    End Sub

    Private Sub cmdOpenFolder04_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdOpenFolder04.Click
        OpenThisFolder(txtAutoWatch04.Text)
    End Sub
    Private Sub cmdOpenFolder05_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdOpenFolder05.Click
        OpenThisFolder(txtAutoWatch05.Text)
    End Sub
    Private Sub cmdOpenDestinationFolder_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdOpenDestinationFolder.Click
        OpenThisFolder(txtAutoDestination.Text)
    End Sub

#End Region


End Class
