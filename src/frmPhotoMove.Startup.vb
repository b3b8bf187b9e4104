' Startup and shutdown logic for the main PhotoMove form. The Load handler runs in order: it
' checks for a marker file, migrates settings, detects command-line use, applies a cutoff-date
' check, asks for registration, then fills the controls from My.Settings before optionally
' starting AutoMove. Fields shared across the class link the steps: blnIsRunningFromCommandLine,
' blnShowOutdatedWarning, blnInitializingProgram and the strErrorInfo report text. FormClosing and
' AddThisToErrorReport both flush that report through SendHttpPostData.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Text
Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPhotoMove_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' If the marker file opens, the extra testing buttons are shown. If it is missing, the
        ' Catch leaves them hidden.
        Try
            Dim objFile As System.IO.StreamReader
            objFile = My.Computer.FileSystem.OpenTextFileReader("C:\Users\tester\OneDrive\Documents\Visual Basic\BetaTestCheck.txt", System.Text.Encoding.Default)
            objFile.Close()
            blnThisIsMyTestingCopy = True
            Button2.Visible = True
            cmdCountExt.Visible = True
            cmdShellToSummaryCsv.Visible = True
            chkAllowFolderDescription.Visible = True
            chkAllowFolderDescription.Checked = True
        Catch ex As Exception
            blnThisIsMyTestingCopy = False
        End Try
        blnThisIsMyTestingCopy = False

        ' The flag is cleared and saved right after Upgrade, so the migration runs only on the
        ' first start that sees it set.
        If My.Settings.blnUpgradeSettings Then
            My.Settings.Upgrade()
            My.Settings.blnUpgradeSettings = False


            My.Settings.Save()
        End If

        ' Only the presence of an argument matters. The first one sets the flag and the loop
        ' exits, and arguments are handled later by ProcessCommandLine.
        For Each strThisArg In My.Application.CommandLineArgs
            blnIsRunningFromCommandLine = True
            AddThisToErrorReport("-- Running from command line." & vbCrLf)
            Exit For
        Next
        If blnIsRunningFromCommandLine = False Then
            CheckForUpdates()
        End If


        Dim unsecureTime As DateTime = New System.DateTime(2090, 3, 15)
        Dim objTime = Now
        ' Past the cutoff, a registered copy run from the command line keeps working and counts
        ' the run. In any other case the program shows a message and stops.
        If objTime > unsecureTime Then
            AddThisToErrorReport("Outdated Version Error. Computer date: " & objTime.ToString & vbCrLf)
            If My.Settings.Registered Then
                If blnIsRunningFromCommandLine Then
                    blnShowOutdatedWarning = True
                    My.Settings.OutdatedCount = My.Settings.OutdatedCount + 1
                    My.Settings.Save()
                Else
                    MsgBox("This version is outdated." & vbCrLf & "Please download and install the latest version of PhotoMove 2")
                    ' Me.Close is followed by End, which ends the process at once, so the rest of
                    ' Load never runs.
                    Me.Close()
                    End
                End If
            Else
                MsgBox("Auto Updater Installation Error xref_303.")
                Me.Close()
                End
            End If

        Else
            My.Settings.OutdatedCount = 0
        End If
        ' Counts down runs past the cutoff. For example, an OutdatedCount of 15 gives 0, so a
        ' command-line run shows the message, while 14 gives 1 and stays silent.
        Dim iCntDownReg As Integer = 15 - My.Settings.OutdatedCount
        If blnShowOutdatedWarning Then
            If iCntDownReg > 0 Then
            Else
                MsgBox("Please start PhotoMove normally and download the latest version.")
            End If
        End If


        EnterOrCheckRegistrationInfo()

        ' Stays True while controls are filled from settings and the command line is processed,
        ' and is reset to False afterwards.
        blnInitializingProgram = True

        If My.Settings.InputDir = "" Then
            My.Settings.InputDir = "C:\"
            My.Settings.Save()
        End If
        If My.Settings.OutputDir = "" Then
            My.Settings.OutputDir = "C:\"
            My.Settings.Save()
        End If


        Me.txtInputDir.Text = My.Settings.InputDir
        Me.txtOutputDir.Text = My.Settings.OutputDir


        Me.txtNoExif.Text = My.Settings.NoExifDir
        Me.txtSendDuplicatesHere.Text = My.Settings.SendDuplicatesHere

        Me.chkUseAlternateFolder.Checked = My.Settings.ckInvalidAltFolder
        Me.chkUseFileDate.Checked = My.Settings.ckInvalidFileDate
        If My.Settings.rbEnableStrictDuplicateChecking Then
            rbStrict.Checked = True
        Else
            rbByFilename.Checked = True
        End If
        Me.chkAlwaysShowReportCopyMove.Checked = My.Settings.chkAlwaysShowReportCopyMove
        Me.chkIncludeSubfolders.Checked = My.Settings.chkIncludeSubfolders
        Me.chkUseDashes.Checked = My.Settings.UseDashes
        Me.chkNoSeparator.Checked = My.Settings.NoSeparator

        ' Each item is a DictionaryEntry whose Key is shown and whose Value is the structure code
        ' saved in settings.
        cboStructure.DisplayMember = "Key"
        cboStructure.ValueMember = "Value"

        Me.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo, Day", 0))
        Me.cboStructure.Items.Add(New DictionaryEntry("YMD (Single Folder)", 10))
        Me.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo, Day, Camera Model", 1))
        Me.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo", 2))
        Me.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo, Camera Model", 3))
        Me.cboStructure.Items.Add(New DictionaryEntry("Camera Model, Yr, Mo, Day", 4))
        Me.cboStructure.Items.Add(New DictionaryEntry("Camera Model, Yr, Mo", 5))
        Me.cboStructure.Items.Add(New DictionaryEntry("Year Only", 6))
        Me.cboStructure.Items.Add(New DictionaryEntry("Month Only", 7))
        Me.cboStructure.Items.Add(New DictionaryEntry("Day Only", 8))
        Me.cboStructure.Items.Add(New DictionaryEntry("Camera Model, Yr", 9))

        ' Matches the saved code against Value, not list position. A stored 10 selects index 1,
        ' "YMD (Single Folder)". If nothing matches, the selection is left unchanged.
        For i As Integer = 0 To Me.cboStructure.Items.Count - 1 Step 1
            If cboStructure.Items(i).value = My.Settings.StructureCboboxIndex Then
                cboStructure.SelectedIndex = i
                Exit For
            End If
        Next

        Me.cboCollisionAction.Items.Add("Do Not Move or Copy")
        ' Any value other than exactly "Pro", including an empty setting, takes the free path.
        If My.Settings.ProOrFree <> "Pro" Then
            DisableProFeatures()
            Me.Text = "PhotoMove 2.5 Free Version"
        Else
            LinkLabel2.Visible = False
            LinkLabel1.Visible = False

            Me.Text = "PhotoMove 2.5 Pro"
            ' The order of these entries fixes which action each saved CollisionActionIndex refers
            ' to.
            Me.cboCollisionAction.Items.Add("Add '-Copy###', then Move or Copy")
            Me.cboCollisionAction.Items.Add("Overwrite the Existing File")
            Me.cboCollisionAction.Items.Add("Move to specified Duplicates Folder:")
            Me.chkUseAlternateFolder.Enabled = True

        End If

        Me.Text = Me.Text & " - " & Application.ProductVersion

        ' The saved index points into the list built just above, so the entries must be added
        ' first.
        Me.cboCollisionAction.SelectedIndex = My.Settings.CollisionActionIndex

        If blnIsRunningFromCommandLine Then
            ProcessCommandLine()

        End If

        blnInitializingProgram = False

        Application.DoEvents()

        ' AutoMove is considered only when its menu item is visible, then either runs directly or
        ' after a Yes/No prompt, depending on settings.
        If Me.AutoMoveToolStripMenuItem.Visible = True Then

            If My.Settings.chkAutoRunAutoMove = True Then
                If My.Settings.chkPromptBeforeRunningAutoMove = True Then
                    Dim strRunOrNot = MsgBox("Run AutoMove?", MsgBoxStyle.YesNo, "Run At Startup...")
                    If strRunOrNot = MsgBoxResult.Yes Then RunAndProcessAutoMove()

                Else
                    RunAndProcessAutoMove()

                End If


            End If
        End If

    End Sub

    Private Sub RunAndProcessAutoMove()
        Application.DoEvents()
        ' The setting is written before ShowDialog, which blocks until the AutoMove dialog closes.
        My.Settings.blnAutomaticallyDoAutoMoveOnStartup = True
        Application.DoEvents()
        frmAutoMove.ShowDialog()
    End Sub

    Private Sub frmPhotoMove_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' While a background run is active, closing is refused and cancellation is requested
        ' instead.
        If blnShelledOut = True Then
            blnCancelRun = True           'tell module to cancel.
            CancelThisRun()
            Application.DoEvents()
            e.Cancel = True
            MsgBox("The background process must finish before the program can be closed." & vbCrLf & vbCrLf & "Click the Cancel button." & vbCrLf & vbCrLf & "Please wait until the blue processing bars are done.")
        Else
            ' The string comparison is true for any non-empty report, which gets a final line
            ' before being sent.
            If strErrorInfo > "" Then

                strErrorInfo = strErrorInfo & "Program Terminated Normally" & vbCrLf
                SendHttpPostData("", "")
            End If
        End If
    End Sub

    Public Sub AddThisToErrorReport(strErrorMsg As String)
        strErrorInfo = strErrorInfo & strErrorMsg
        ' Counts calls, not text lines. On the 121st call, "Continued..." is appended,
        ' SendHttpPostData is called and the count restarts at 0.
        intErrorReportLineCnt = intErrorReportLineCnt + 1
        If intErrorReportLineCnt > 120 Then
            strErrorInfo = strErrorInfo & "Continued..."
            SendHttpPostData("", "")
            intErrorReportLineCnt = 0
        End If
    End Sub
End Class
