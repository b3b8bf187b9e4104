' Runs the form from command-line arguments and checks the stored registration when the form
' starts. ProcessCommandLine snapshots every setting, applies each argument to the form's
' controls, and stops at the first bad one. If all arguments are valid it runs the find step and
' then an optional copy or move. It then restores the snapshot, checks for updates and ends the
' process. EnterOrCheckRegistrationInfo either shows the registration dialog or sends the stored
' credentials to an online check, writes diagnostics to the error report, and sets whether the
' AutoMove menu item is visible.
Imports System.Drawing.Imaging

Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

#Region "/* Command Line section */"
    ''' <summary>
    ''' Every path through this routine ends the process with End, so it is meant to be the whole
    ''' run when the program is started with arguments.
    ''' </summary>
    Private Sub ProcessCommandLine()

        AddThisToErrorReport("^^^ Running from command line..." & vbCrLf)
        Dim intLastSetting As Integer = 0
        ' Holds a snapshot of each setting's value in enumeration order so the values can be
        ' written back at the end; it has 101 slots.
        Dim strPreparatorySettings(100) As String

        Dim strCommandLineArg As String
        Dim strParts() As String

        Dim blnError As Boolean
        Dim strAction As String
        Dim strCmd As String
        Dim strArg As String
        Dim intMultiplySplit As Integer

        ' Only the PropertyValue converted to a string is kept, because the second assignment
        ' replaces the SerializedValue read just before it.
        For Each objItem As Configuration.SettingsPropertyValue In My.Settings.PropertyValues           '11/11
            strPreparatorySettings(intLastSetting) = CStr(objItem.SerializedValue)
            strPreparatorySettings(intLastSetting) = CStr(objItem.PropertyValue)
            intLastSetting += 1
        Next

        strCommandLineArg = ""
        ReDim strParts(4)
        blnError = False
        strAction = ""
        strArg = ""
        intMultiplySplit = 0

        ' Arguments are handled in order, and a later argument can override an earlier one that
        ' sets the same control.
        For Each strCommandLineArg In My.Application.CommandLineArgs
            blnError = False
            strCommandLineArg = Trim(strCommandLineArg)
            ' Splitting on every colon also breaks paths and times; for example "/s:C:\Photos"
            ' becomes "/s", "C" and "\Photos", and the loop below joins these back into
            ' "C:\Photos" in index 1.
            strParts = strCommandLineArg.Split(":")
            'Remove any extra parts that may have a single ":" (ie: time of day)
            'Retain original value of index [1]                                          09/23/17
            If strParts.Count > 2 Then
                For intMultiplySplit = 2 To strParts.Count - 1
                    strParts(1) = strParts(1) & ":" & strParts(intMultiplySplit)
                    strParts(intMultiplySplit) = ""
                Next

            End If

            'Make sure the command is lowercase to avoid errors                             09/23/17
            strCmd = Trim(LCase(strParts(0)))

            ' These options end the process at once unless the ProOrFree setting is exactly "Pro";
            ' /duplicatedest, /c and /m are not in this list.
            Select Case strCmd
                Case "/duplicates", "/structure", "/noexifdate", "/noexifdest", "/s", "/d", "/is", "/separator", "/usedashes", "/isduplicateif"
                    If My.Settings.ProOrFree <> "Pro" Then
                        MsgBox("The " & strCmd & " command line option is not available in the Free Version of PhotoMove")
                        frmProVerInfo.ShowDialog()
                        Me.Close()
                        End
                    End If
            End Select

            ' In every case that reads strParts(1), an argument with no colon throws an index
            ' error, and the Catch reports it as an invalid argument.
            Select Case strCmd
                ' "underscore" clears both check boxes, "dash" checks only chkUseDashes, and
                ' "none" checks only chkNoSeparator.
                Case "/separator"
                    Try
                        strArg = Trim(LCase(strParts(1)))
                        Select Case strArg
                            Case "underscore"
                                chkUseDashes.Checked = False
                                chkNoSeparator.Checked = False
                            Case "dash"
                                chkUseDashes.Checked = True
                                chkNoSeparator.Checked = False
                            Case "none"
                                chkUseDashes.Checked = False
                                chkNoSeparator.Checked = True
                            Case Else
                                blnError = True
                        End Select
                    Catch ex As Exception
                        blnError = True
                    End Try
                Case "/usedashes"
                    Try
                        strArg = Trim(LCase(strParts(1)))
                        Select Case strArg
                            Case "no"
                                chkUseDashes.Checked = False
                                chkNoSeparator.Checked = False
                            Case "yes"
                                chkUseDashes.Checked = True
                                chkNoSeparator.Checked = False
                            Case Else
                                blnError = True
                        End Select
                    Catch ex As Exception
                        blnError = True
                    End Try
                ' Only one radio button is set, so the group's other button is cleared through the
                ' normal radio-button behavior.
                Case "/isduplicateif"
                    Try
                        strArg = Trim(LCase(strParts(1)))
                        Select Case strArg
                            Case "filenamesmatch"
                                rbByFilename.Checked = True
                            Case "filecontentsmatch"
                                rbStrict.Checked = True
                            Case Else
                                blnError = True
                        End Select
                    Catch ex As Exception
                        blnError = True
                    End Try
                ' The keywords map to fixed positions, so this depends on the order of items in
                ' cboCollisionAction.
                Case "/duplicates"
                    Try
                        strArg = Trim(LCase(strParts(1)))
                        Select Case strArg
                            Case "donotmoveorcopy"
                                cboCollisionAction.SelectedIndex = 0
                            Case "copywithappendedid"
                                cboCollisionAction.SelectedIndex = 1
                            Case "overwrite"
                                cboCollisionAction.SelectedIndex = 2
                            Case "movetofolder"
                                cboCollisionAction.SelectedIndex = 3
                            Case Else
                                blnError = True
                        End Select
                    Catch ex As Exception
                        blnError = True
                    End Try
                ' The path is written to the text box before it is checked, so a missing folder
                ' still leaves its text on the form.
                Case "/duplicatedest"
                    Try
                        txtSendDuplicatesHere.Text = Trim(strParts(1))
                        If My.Computer.FileSystem.DirectoryExists(txtSendDuplicatesHere.Text) = False Then
                            blnError = True
                            strCommandLineArg = strCommandLineArg & " (Duplicates Folder not found.)"
                        End If
                    Catch ex As Exception
                        blnError = True
                        strCommandLineArg = strCommandLineArg & " (Duplicates Folder not found.)"
                    End Try
                ' The code is upper-cased, unlike the other options, so "/structure:ymd" and
                ' "/structure:YMD" both select structure 0.
                Case "/structure"
                    Try
                        strArg = Trim(UCase(strParts(1)))
                        Dim intSelectedStructure As Integer = -1
                        ' The error flag starts set and is cleared only when a combo item's value
                        ' equals the chosen number, so a code that is not recognized leaves it
                        ' set.
                        blnError = True
                        Select Case strArg
                            Case "YMD"
                                intSelectedStructure = 0
                            Case "YMDC"
                                intSelectedStructure = 1
                            Case "YM"
                                intSelectedStructure = 2
                            Case "YMC"
                                intSelectedStructure = 3
                            Case "CYMD"
                                intSelectedStructure = 4
                            Case "CYM"
                                intSelectedStructure = 5
                            Case "Y"
                                intSelectedStructure = 6
                            Case "M"
                                intSelectedStructure = 7
                            Case "D"
                                intSelectedStructure = 8
                            Case "CY"
                                intSelectedStructure = 9
                            Case "YMDSF"
                                intSelectedStructure = 10
                        End Select
                        ' The search uses each item's value instead of the list position, so the
                        ' combo box items can be in any order.
                        For intCount As Integer = 0 To cboStructure.Items.Count - 1
                            If cboStructure.Items(intCount).value = intSelectedStructure Then
                                cboStructure.SelectedIndex = intCount
                                blnError = False
                                Exit For
                            End If
                        Next
                        If blnError = True Then
                            strCommandLineArg = strCommandLineArg & " (Invalid Output Folder Structure.)"
                        End If
                    Catch ex As Exception
                        blnError = True
                        strCommandLineArg = strCommandLineArg & " (Invalid Output Folder Structure.)"
                    End Try
                Case "/noexifdest"
                    Try
                        txtNoExif.Text = Trim(strParts(1))
                        If My.Computer.FileSystem.DirectoryExists(txtNoExif.Text) = False Then
                            blnError = True
                            strCommandLineArg = strCommandLineArg & " (Exif Destination Folder not found.)"
                        End If
                    Catch ex As Exception
                        blnError = True
                        strCommandLineArg = strCommandLineArg & " (Exif Destination Folder not found.)"
                    End Try
                Case "/noexifdate"
                    Try
                        strArg = Trim(LCase(strParts(1)))
                        Select Case strArg
                            Case "noaction"
                                chkUseAlternateFolder.Checked = False
                                chkUseFileDate.Checked = False
                            Case "usefiledate"
                                chkUseAlternateFolder.Checked = False
                                chkUseFileDate.Checked = True
                            Case "movetofolder"
                                chkUseFileDate.Checked = False
                                chkUseAlternateFolder.Checked = True
                            Case Else
                                blnError = True
                        End Select
                    Catch ex As Exception
                        blnError = True
                    End Try
                Case "/s"
                    Try
                        txtInputDir.Text = Trim(strParts(1))
                        If My.Computer.FileSystem.DirectoryExists(txtInputDir.Text) = False Then
                            blnError = True
                            strCommandLineArg = strCommandLineArg & " (Source Folder not found.)"
                        End If
                    Catch ex As Exception
                        blnError = True
                        strCommandLineArg = strCommandLineArg & " (Source Folder not found.)"
                    End Try
                Case "/d"
                    Try
                        txtOutputDir.Text = Trim(strParts(1))
                        ' The form handles pending events after the text is set and before the
                        ' folder is checked.
                        Application.DoEvents()
                        If My.Computer.FileSystem.DirectoryExists(txtOutputDir.Text) = False Then
                            blnError = True
                            strCommandLineArg = strCommandLineArg & " (Destination Folder not found.)"
                        End If
                    Catch ex As Exception
                        blnError = True
                        strCommandLineArg = strCommandLineArg & " (Destination Folder not found EXCEPTIon ERROR:" & ex.Message & ")"
                    End Try
                ' /c and /m only record which action runs after the find step; any text after a
                ' colon is ignored.
                Case "/c"
                    strAction = "c"
                Case "/m"
                    strAction = "m"
                Case "/is"
                    Try
                        strArg = Trim(LCase(strParts(1)))
                        Select Case strArg
                            Case "no"
                                chkIncludeSubfolders.Checked = False
                            Case "yes"
                                chkIncludeSubfolders.Checked = True
                            Case Else
                                blnError = True
                        End Select
                    Catch ex As Exception
                        blnError = True
                    End Try
                ' Any option not named above, including a bare "/s" typo like "/x", counts as an
                ' error.
                Case Else
                    blnError = True

            End Select

            ' The first invalid argument stops the loop, so later arguments are never applied and
            ' blnError stays True for the check below.
            If blnError Then
                MsgBox("Invalid Command Line argument: " & strCommandLineArg & vbCrLf & vbCrLf & "Program terminating.")
                AddThisToErrorReport("-- Terminated. Invalid command line argument: " & strCommandLineArg & vbCrLf)
                Exit For
            Else
                Application.DoEvents()
            End If
        Next

        ' With no arguments at all, blnError is still False, so the find step runs on the form's
        ' current values.
        If blnError = False Then
            Me.Enabled = False

            Dim blnTerminate As Boolean = False             '09/09/2018

            ' The find step gets blnTerminate and its value is checked after the call; True closes
            ' the form and ends the process before any copy or move.
            ClickTheFindButton(blnTerminate)

            If blnTerminate = True Then                     '09/09/2018
                Me.Close()
                End
            End If

            ' If neither /c nor /m was given, strAction is empty and only the find step runs.
            Select Case strAction
                Case "c"
                    ClickTheCopyButton()
                Case "m"
                    ClickTheMoveButton()

            End Select
        End If

        'Give the main form a chance to do things the
        'command line app could not complete or could not do
        Application.DoEvents()

        'Restore the settings

        intLastSetting = 0
        ' The values are written back in the same enumeration order used for the snapshot, so each
        ' slot goes back to the setting it came from. This runs after an invalid argument as well.
        For Each objItem As Configuration.SettingsPropertyValue In My.Settings.PropertyValues
            objItem.SerializedValue = strPreparatorySettings(intLastSetting)
            objItem.PropertyValue = strPreparatorySettings(intLastSetting)
            intLastSetting += 1
        Next

        ' The outdated-version message is shown after the settings are restored and before the
        ' update check.
        If Glob.blnShowOutdatedWarning Then             '09/05/2018
            MsgBox("Your copy of PhotoMove needs to be updated." & vbCrLf & vbCrLf & "Please start PhotoMove normally and download the latest version.")
            AddThisToErrorReport("-- Showed warning that new version needs to be downloaded." & vbCrLf)
            Me.Close()
            End
        End If

        ' The update check runs on every command-line run that gets this far, whether or not there
        ' was an argument error.
        CheckForUpdates()

        Me.Close()
        End
    End Sub

#End Region

#Region "/* Check Registration Info and Show/hide Pro Menu Items Section */"

    ''' <summary>
    ''' If Glob.blnThisIsMyTestingCopy is True, the registration and online checks and the system
    ''' lines in the error report are all skipped; only the user line and the menu visibility step
    ''' run.
    ''' </summary>
    Private Sub EnterOrCheckRegistrationInfo()

        '*****************************************************************************************
        '  If PhotoMove is not registered  show the registration info form.
        '  If the program is registered verify the registration info
        '  against the online service.
        '*****************************************************************************************

        Dim strVar As String = ""
        Dim strPostFields As String = ""
        Dim strResultsOfWebPage As String = ""

        ' The e-mail is trimmed here for the online check, but after a new registration it is read
        ' again without trimming.
        Dim theUser As String = Trim(My.Settings.Email)


        If Glob.blnThisIsMyTestingCopy = False Then

            If My.Settings.Registered = False Then

                AddThisToErrorReport("Progam not registered so show Registration form:" & vbCrLf & vbCrLf)

                frmIpnPwd.ShowDialog()

                ' The dialog is expected to set My.Settings.Registered; if it is still False when
                ' the dialog closes, the process ends.
                If My.Settings.Registered = False Then

                    AddThisToErrorReport("After showing Registration Dialog My.Settings.Registered is not set." & vbCrLf)
                    AddThisToErrorReport("Program Terminated." & vbCrLf)
                    Me.Close()
                    End

                Else

                    AddThisToErrorReport("Registered OK." & vbCrLf)

                End If
                theUser = My.Settings.Email
            Else

                ' Plus and minus signs in the address are replaced with placeholder words before
                ' it goes into the query string, and theUser keeps this encoded form for the
                ' logging and the menu check below.
                theUser = theUser.Replace("+", "vendorplussign")
                theUser = theUser.Replace("-", "vendorminussign")

                AddThisToErrorReport("Returning User." & vbCrLf & "Verifying credentials:" & vbCrLf)

                strVar = "https://www.vendor.example/www/php/validate_runtime.php?"

                strPostFields = "email="
                strPostFields &= theUser
                strPostFields &= "&pd="
                strPostFields &= Trim(My.Settings.Password)
                strPostFields &= "&gd="
                strPostFields &= My.Settings.Guid
                strPostFields &= "&itemname="
                ' The item name sent depends only on whether ProOrFree equals "Pro"; any other
                ' value is reported as the free edition.
                If My.Settings.ProOrFree = "Pro" Then
                    strPostFields &= "PhotoMove 2.0 Pro"
                Else
                    strPostFields &= "PhotoMove 2.0 Free"
                End If

                strVar = strVar & strPostFields

                ' The credentials are sent as query-string values on a web request, and the page
                ' text comes back in strResultsOfWebPage.
                frmIpnPwd.GetWebPage(strVar, strResultsOfWebPage)

                ' The log copy has the password swapped for asterisks, and then each "&" becomes a
                ' line break so each field appears on its own line in the report.
                strPostFields = strPostFields.Replace("&pd=" & Trim(My.Settings.Password) & "&gd=", "&pd=********&gd=")
                strPostFields = strPostFields.Replace("&", vbCrLf)

                ' Only a response of exactly "OK" counts as verified; any other text, including an
                ' empty one, takes the failure path.
                If strResultsOfWebPage = "OK" Then
                    AddThisToErrorReport("EnterOrCheckRegistrationInfo() Sub verified OK. This is the post data:" & vbCrLf & strPostFields & vbCrLf & vbCrLf)       '02/08/19 version 2
                Else
                    AddThisToErrorReport("EnterOrCheckRegistrationInfo() Sub Failed. This is the post data:" & vbCrLf & strPostFields & vbCrLf & vbCrLf)           '02/17/19 version 2

                    MsgBox("Verification Error please re-enter your registration information or contact support@vendor.example")

                    ' After a failed check the user sees a message and CheckRegistrationInfo is
                    ' called; this routine does not end the process on that path.
                    CheckRegistrationInfo()
                End If

            End If

        End If

        AddThisToErrorReport("User: " & theUser & vbCrLf)

        ' The system lines are added to the error report only when this is not the testing copy.
        If Glob.blnThisIsMyTestingCopy = False Then                   '07/22/18

            AddThisToErrorReport("PM Version: " & My.Settings.ProOrFree & vbCrLf)                           '02/08/19 version 2
            AddThisToErrorReport("PM Program Version: " & Application.ProductVersion & vbCrLf)              '02/08/19 version 2
            AddThisToErrorReport("OS: " & Environment.OSVersion.ToString & vbCrLf)
            AddThisToErrorReport("OS Full Name: " & My.Computer.Info.OSFullName & vbCrLf)
            AddThisToErrorReport("64 bit? " & Environment.Is64BitOperatingSystem.ToString & vbCrLf & vbCrLf)  '02/08/19 version 2
        End If

        ' The comparison uses theUser as the earlier steps left it: it is encoded for a returning
        ' user and read straight from settings after a new registration. Only these listed
        ' addresses make the AutoMove menu item visible.
        If theUser = "owner@pro.example" Or
            theUser = "tester1@family.example" Or
            theUser = "tester2@mail.example" Or
            theUser = "support@vendor.example" Then

            AutoMoveToolStripMenuItem.Visible = True

        Else

            AutoMoveToolStripMenuItem.Visible = False

        End If

    End Sub

#End Region

End Class
