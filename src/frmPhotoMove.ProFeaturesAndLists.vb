Imports System.IO

Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The free edition keeps the options whose command-line switches it refuses at their saved
    ''' values; the folder boxes stay usable.
    ''' </summary>
    Private Sub DisableProFeatures()
        ' Controls are disabled rather than cleared, so the values Load has already put in them
        ' from settings stay on screen. Button1 is the folder picker for txtNoExif, so the two are
        ' disabled together.
        cboStructure.Enabled = False
        chkIncludeSubfolders.Enabled = False
        rbStrict.Enabled = False
        rbByFilename.Enabled = False
        chkUseFileDate.Enabled = False
        chkUseAlternateFolder.Enabled = False
        txtNoExif.Enabled = False
        Button1.Enabled = False
        chkUseDashes.Enabled = False
        chkNoSeparator.Enabled = False
    End Sub

    Private Sub ProVersionDetails()
        ' ShowDialog blocks until the info window closes.
        frmProVerInfo.ShowDialog()
    End Sub

    Private Sub ProOnlyControl_Click(sender As Object, e As EventArgs) Handles GroupBox7.Click, GroupBox8.Click, TabControl1.Click, TabPage1.Click, TabPage2.Click
        ' Any setting other than exactly "Pro" counts as the free edition, which is the same test
        ' Load uses. For Pro users the click does nothing.
        If My.Settings.ProOrFree <> "Pro" Then
            frmProVerInfo.ShowDialog()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Seeding SelectedPath opens the picker at the folder already typed. The dialog result is
        ' ignored, so the box takes whatever SelectedPath holds once the dialog closes, and any
        ' changed text is saved by txtNoExif_TextChanged.
        fbdNoExif.SelectedPath = txtNoExif.Text
        fbdNoExif.ShowDialog()
        txtNoExif.Text = fbdNoExif.SelectedPath
    End Sub

    Private Sub cmdChooseDuplicatesFolder_Click(sender As Object, e As EventArgs) Handles cmdChooseDuplicatesFolder.Click
        ' Same pattern as Button1_Click, writing into the duplicates box, whose TextChanged
        ' handler saves the choice.
        fbdOutput.SelectedPath = txtSendDuplicatesHere.Text
        fbdOutput.ShowDialog()
        txtSendDuplicatesHere.Text = fbdOutput.SelectedPath
    End Sub

    Private Sub txtNoExif_TextChanged(sender As Object, e As EventArgs) Handles txtNoExif.TextChanged
        ' Load fills this box from settings while blnInitializingProgram is True, and this guard
        ' keeps that fill from writing the same value straight back. After startup, every
        ' keystroke saves the settings file.
        If blnInitializingProgram = False Then
            My.Settings.NoExifDir = txtNoExif.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtSendDuplicatesHere_TextChanged(sender As Object, e As EventArgs) Handles txtSendDuplicatesHere.TextChanged
        If blnInitializingProgram = False Then
            My.Settings.SendDuplicatesHere = txtSendDuplicatesHere.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtNoExif_GotFocus(sender As Object, e As EventArgs) Handles txtNoExif.GotFocus
        ' Moving the caret to the end keeps the end of a long path in view when the box is
        ' entered.
        txtNoExif.SelectionStart = txtNoExif.Text.Length
    End Sub

    Private Sub txtSendDuplicatesHere_GotFocus(sender As Object, e As EventArgs) Handles txtSendDuplicatesHere.GotFocus
        txtSendDuplicatesHere.SelectionStart = txtSendDuplicatesHere.Text.Length
    End Sub

    Private Sub cboStructure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStructure.SelectedIndexChanged
        If blnInitializingProgram Then Exit Sub
        ' The scheme id, not the list position, is saved; Load looks the item up by it.
        My.Settings.StructureCboboxIndex = cboStructure.SelectedItem.Value
        My.Settings.Save()
    End Sub

    Private Sub cboCollisionAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCollisionAction.SelectedIndexChanged
        ' The test matches the text of the fourth item, which only the Pro edition adds. In the
        ' free edition the duplicates controls therefore stay hidden. Visibility is set before the
        ' initializing guard, so the selection Load makes also shows or hides them.
        Dim blnShowDuplicatesFolder As Boolean = (CStr(cboCollisionAction.SelectedItem) = "Move to specified Duplicates Folder:")
        lblDuplicatesTo.Visible = blnShowDuplicatesFolder
        txtSendDuplicatesHere.Visible = blnShowDuplicatesFolder
        cmdChooseDuplicatesFolder.Visible = blnShowDuplicatesFolder

        If blnInitializingProgram Then Exit Sub
        ' The position is saved, not the text, and Load restores it by position. Items must keep
        ' their order, and a saved index only fits an edition that lists at least that many items.
        My.Settings.CollisionActionIndex = cboCollisionAction.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub chkUseFileDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseFileDate.CheckedChanged
        If blnInitializingProgram Then Exit Sub

        ' Using the file date and sending to the No Exif folder exclude each other, as the
        ' command line's usefiledate and movetofolder do.
        If chkUseFileDate.Checked Then
            My.Settings.ckInvalidFileDate = True
            My.Settings.ckInvalidAltFolder = False
            ' Unchecking the other box runs its handler, which only clears its own flag. Checking
            ' one box therefore always leaves the pair with at most one flag True before the final
            ' Save.
            chkUseAlternateFolder.Checked = False
        Else
            My.Settings.ckInvalidFileDate = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub chkUseAlternateFolder_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseAlternateFolder.CheckedChanged
        If blnInitializingProgram Then Exit Sub

        ' Mirror of chkUseFileDate_CheckedChanged, with the two options swapped.
        If chkUseAlternateFolder.Checked Then
            My.Settings.ckInvalidAltFolder = True
            My.Settings.ckInvalidFileDate = False
            chkUseFileDate.Checked = False
        Else
            My.Settings.ckInvalidAltFolder = False
        End If
        My.Settings.Save()
    End Sub

    Private Sub chkAlwaysShowReportCopyMove_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlwaysShowReportCopyMove.CheckedChanged
        If blnInitializingProgram Then Exit Sub
        My.Settings.chkAlwaysShowReportCopyMove = chkAlwaysShowReportCopyMove.Checked
        My.Settings.Save()
    End Sub

    Private Sub cmdShowList_Click(sender As Object, e As EventArgs) Handles cmdShowList.Click
        ShowThisFileList(strPathToFilenamesWithValidExifDates, "Files With Valid Exif Dates")
    End Sub

    Private Sub cmdShowInvalidList_Click(sender As Object, e As EventArgs) Handles cmdShowInvalidList.Click
        ShowThisFileList(strPathToFilenamesWithOutValidExifDates, "Files With No Valid Exif Date")
    End Sub

    ''' <summary>
    ''' Shows one of Find's file lists, one file a row, with its tab-separated columns lined up.
    ''' </summary>
    Private Sub ShowThisFileList(strListFile As String, strTitle As String)
        ' A missing list file makes ReadAllText throw before the viewer opens.
        Dim strList As String = File.ReadAllText(strListFile)

        FormatThisStringIntoEqualColumnsForOutputAsAReport(strList)

        ' frmErrorMsg serves here as a plain text viewer: the title goes in both the caption and
        ' the label, and the list goes in the message box.
        frmErrorMsg.Text = strTitle
        frmErrorMsg.lblErrorTitle.Text = strTitle
        frmErrorMsg.txtErrorMsg.Text = strList
        frmErrorMsg.ShowDialog()
    End Sub

    Private Sub cmdCheckExt_Click(sender As Object, e As EventArgs) Handles cmdCheckExt.Click
        CheckOrUncheckAll(cmdCheckExt, lbExt, lbExtNoDate)
    End Sub

    Private Sub cmdCheckModel_Click(sender As Object, e As EventArgs) Handles cmdCheckModel.Click
        CheckOrUncheckAll(cmdCheckModel, lbModel, lbModelNoDate)
    End Sub

    ''' <summary>
    ''' "Uncheck All" unticks every item of both lists and the button then offers "Check All",
    ''' which ticks them again.
    ''' </summary>
    Private Sub CheckOrUncheckAll(cmdButton As Button, lbList1 As CheckedListBox, lbList2 As CheckedListBox)
        ' The button's caption holds the state. "Check All" means tick, and any other caption
        ' means untick. For example, with the caption "Check All", blnCheck is True, every item in
        ' both lists is ticked and the caption becomes "Uncheck All".
        Dim blnCheck As Boolean = (cmdButton.Text = "Check All")

        ' Both lists share one button, so the dated list and its NoDate partner always end in the
        ' same state, whatever mix of ticks they held before.
        For Each lbList As CheckedListBox In {lbList1, lbList2}
            For intItem As Integer = 0 To lbList.Items.Count - 1
                lbList.SetItemChecked(intItem, blnCheck)
            Next
        Next
        If blnCheck Then
            cmdButton.Text = "Uncheck All"
        Else
            cmdButton.Text = "Check All"
        End If
    End Sub

    Private Sub cmdShellToSummaryCsv_Click(sender As Object, e As EventArgs) Handles cmdShellToSummaryCsv.Click
        ' Process.Start opens the file in whatever program is associated with .csv. It throws if
        ' the file is absent or no association exists.
        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ExtensionCount.csv")
    End Sub

End Class
