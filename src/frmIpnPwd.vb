''' <summary>
''' Registration dialog that checks an email and password against an online validation script and
''' records the result in My.Settings. The OK handler validates the input lengths and picks the Pro
''' or Free edition from the password length. It then builds a query URL with a new GUID and calls
''' GetWebPage. GetWebPage loads the URL in the wbWW browser control and blocks until the page body
''' can be read. It relies on the Navigating and DocumentCompleted handlers to switch lblWB between
''' "busy" and "go". Each button appends a trace to the shared Glob.strErrorInfo.
''' </summary>
Public Class frmIpnPwd

    ''' <summary>
    ''' Held values in Glob take priority. When the held email is blank, both the email and the
    ''' password are replaced by the saved settings, even if a password was held.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clearing the flag lets the browser event handlers update lblWB from now on.
        Glob2.blnFormLoading = False
        txtEmail.Text = Glob.strHoldEmail
        txtPd.Text = Glob.strHoldPwd

        If Trim(txtEmail.Text) = "" Then
            txtEmail.Text = My.Settings.Email
            txtPd.Text = My.Settings.Password
        End If

        txtEmail.SelectionStart = 0 'This will make the "text cursor" appear at the beginning (far left).
        txtEmail.SelectionLength = 0  'This will make no text actually be selected after the code runs.

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The password is logged as asterisks of the same trimmed length, so "abc123" appears as
        ' "******".
        Glob.strErrorInfo = Glob.strErrorInfo & "Registration Form OK Button Clicked:" & vbCrLf
        Glob.strErrorInfo = Glob.strErrorInfo & "Email entered: " & Trim(txtEmail.Text) & vbCrLf
        Glob.strErrorInfo = Glob.strErrorInfo & "Pwd entered: " & New String("*"c, Len(Trim(txtPd.Text))) & vbCrLf

        Dim MyGuid As Guid
        Dim strUrlOnline As String
        Dim MyPhotoMoveVar As String = "PhotoMove 2.0 Free"

        MyGuid = Guid.NewGuid

        Dim strHoldWebPage As String = ""

        ' Checks run in order and nothing is sent if either fails. A trimmed email under 4
        ' characters stops first, then a trimmed password under 6 characters.
        If Len(Trim(txtEmail.Text)) < 4 Then
            MsgBox("Please enter your email address as shown in your registration email.")
            Glob.strErrorInfo = Glob.strErrorInfo & "Error Trap Email length < 4 char." & vbCrLf
            Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf
            Exit Sub
        ElseIf Len(Trim(txtPd.Text)) < 6 Then
            MsgBox("Please enter the 6 or 8 digit password you received in your registration email.")
            Glob.strErrorInfo = Glob.strErrorInfo & "Error Trap Password Length." & vbCrLf
            Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf
            Exit Sub
        End If
        ' Only exactly 8 trimmed characters selects Pro; 6, 7, 9 or more select Free. The edition
        ' is saved before the server replies, so it stays set even if validation later fails.
        If Len(Trim(txtPd.Text)) = 8 Then
            MyPhotoMoveVar = "PhotoMove 2.0 Pro"
            My.Settings.ProOrFree = "Pro"
        Else
            My.Settings.ProOrFree = "Free"
        End If
        My.Settings.Save()

        Dim strTempEmail As String

        ' Plus and minus signs are swapped for marker words before the email goes into the query
        ' string. No other character is escaped.
        strTempEmail = txtEmail.Text
        strTempEmail = strTempEmail.Replace("+", "mjbplussign")
        strTempEmail = strTempEmail.Replace("-", "mjbminussign")

        ' The trimmed password, the literal operation "register", the new GUID and the edition
        ' label go along with the email.
        strUrlOnline = "https://www.vendor.example/www/php/validate.php?" & _
        "email=" & Trim(strTempEmail) & _
        "&pd=" & Trim(txtPd.Text) & _
        "&op=" & "register" & _
        "&gd=" & MyGuid.ToString & _
        "&itemname=" & MyPhotoMoveVar

        ' Blocks until the page body arrives. The Select compares that trimmed body exactly and
        ' case-sensitively against each reply word.
        GetWebPage(strUrlOnline, strHoldWebPage)

        Select Case strHoldWebPage
            Case "OK"
                ' Email and password are stored only on this path; the Free "Double" path keeps
                ' whatever was saved before.
                With My.Settings
                    My.Settings.Email = Trim(txtEmail.Text)
                    My.Settings.Password = Trim(txtPd.Text)
                    My.Settings.Guid = MyGuid.ToString
                    My.Settings.Registered = True
                    My.Settings.Save()
                End With
                MsgBox("Thank you for registering.")
                Glob.strErrorInfo = Glob.strErrorInfo & "value of strReturnedValue returned from validate.php: OK" & vbCrLf
                Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf

                Me.Close()

            ' "Double" with Pro closes without marking the program registered. With Free it stores
            ' the GUID and sets Registered.
            Case "Double"
                If MyPhotoMoveVar = "PhotoMove 2.0 Pro" Then
                    Glob.strErrorInfo = Glob.strErrorInfo & "value of strReturnedValue returned from validate.php: Double" & vbCrLf
                    Glob.strErrorInfo = Glob.strErrorInfo & "This is the popup MsgBox: Your program has already been registered " & _
                        "on another computer. Please contact support@vendor.example" & vbCrLf
                    Glob.strErrorInfo = Glob.strErrorInfo & "The Program type is Pro so PhotoMove exited." & vbCrLf
                    Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf

                    MsgBox("Error: RG300. Your program has already been registered on another computer." & vbCrLf & vbCrLf & _
                           "Please contact support@vendor.example")
                    Me.Close()
                Else 'MyPhotoMoveVar = "PhotoMove 2.0 Free"
                    Glob.strErrorInfo = Glob.strErrorInfo & "value of strReturnedValue returned from validate.php: Double" & vbCrLf
                    Glob.strErrorInfo = Glob.strErrorInfo & "The Program type is Free so PhotoMove continued." & vbCrLf
                    Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf
                    With My.Settings
                        My.Settings.Guid = MyGuid.ToString
                        My.Settings.Registered = True
                        My.Settings.Save()
                    End With
                    MsgBox("Thank you for registering.")
                    Me.Close()
                End If

            Case "No"
                ' this is if the data entered by the user doesn't match any in the online database.

                Glob.strErrorInfo = Glob.strErrorInfo & "value of strReturnedValue returned from validate.php: No" & vbCrLf
                Glob.strErrorInfo = Glob.strErrorInfo & "Going back to ask for registration info again." & vbCrLf
                Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf

                Dim MyReturnValue As MsgBoxResult
                MyReturnValue = MsgBox("Registration Error CE386." & vbCrLf & vbCrLf & _
                    "The email or password entered does not match the registration database." & vbCrLf & _
                    "Do you want to re-enter your registration information?" & vbCrLf & vbCrLf & _
                    "(If you continue to receive this error please contact support@vendor.example.)", _
                    MsgBoxStyle.YesNo, "PhotoMove Registration")

                ' Yes leaves the form open so the user can correct the fields and press OK again;
                ' No closes it.
                If MyReturnValue = MsgBoxResult.Yes Then
                    Exit Sub
                Else 'No
                    Me.Close()
                    Exit Sub
                End If

            ' Any other body, including an empty one, is logged in brackets and the form closes
            ' without registering.
            Case Else
                Glob.strErrorInfo = Glob.strErrorInfo & "value of strReturnedValue returned from validate.php fell into the Case Else statement." & vbCrLf
                Glob.strErrorInfo = Glob.strErrorInfo & "The value of strReturnedValue is [" & strHoldWebPage & "]" & vbCrLf
                Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf

                MsgBox("Registration Error CE104. Cannot verify user or password in online registration database.")
                Me.Close()

        End Select


    End Sub

    ''' <summary>
    ''' After logging and closing, End terminates the whole application, not just this form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Glob.strErrorInfo = Glob.strErrorInfo & "Registration Form Cancel Button Clicked:" & vbCrLf
        Glob.strErrorInfo = Glob.strErrorInfo & "Email entered: " & Trim(txtEmail.Text) & vbCrLf
        Glob.strErrorInfo = Glob.strErrorInfo & "Pwd entered: " & New String("*"c, Len(Trim(txtPd.Text))) & vbCrLf
        Glob.strErrorInfo = Glob.strErrorInfo & vbCrLf

        Me.Close()
        End
    End Sub
    ''' <summary>
    ''' Sets lblWB to "busy" itself, so the wait below lasts until DocumentCompleted sets it to
    ''' "go". If Navigate throws, a message is shown but the wait loop still runs.
    ''' </summary>
    Public Sub GetWebPage(ByVal strUrl As String, ByRef strReturnedValue As String)
        Dim blnNaviagatingComplete As Boolean
        Dim blnReadyStateComplete As Boolean

        lblWB.Text = "busy"
        Application.DoEvents()

        Try
            wbWW.Navigate(strUrl)
            Application.DoEvents()
        Catch ex As Exception
            MsgBox("If this error continues to occur, please contact support at support@vendor.example" & Chr(10) & "Error 101 message: [" & ex.Message & "]")
        End Try

        blnNaviagatingComplete = False
        blnReadyStateComplete = False

        Application.DoEvents()
        ' The loop leaves only by reading the body. On the first pass where the browser is
        ' Complete and not busy, both flags become True. The body is read on the following pass,
        ' at least one 250 ms sleep later.
        Do
            Application.DoEvents()
            GoToSleep(250)
            ' Spins pumping messages until the DocumentCompleted handler changes the label.
            While lblWB.Text = "busy"
                Application.DoEvents()
            End While

            If wbWW.ReadyState = WebBrowserReadyState.Complete Then
                If wbWW.IsBusy = True Then
                    Application.DoEvents()
                Else
                    Application.DoEvents()
                    blnNaviagatingComplete = True
                    Application.DoEvents()
                End If

            End If

            If blnNaviagatingComplete Then
                If blnReadyStateComplete Then
                    Application.DoEvents()
                    ' The trimmed inner HTML of the body is returned through the ByRef argument.
                    strReturnedValue = Trim(wbWW.Document.Body.InnerHtml)
                    Exit Do
                Else
                    Application.DoEvents()
                    blnReadyStateComplete = True
                    Application.DoEvents()
                End If
            End If
        Loop

    End Sub
    ''' <summary>
    ''' These handlers act only once the load has cleared Glob2.blnFormLoading. lblWB serves as the
    ''' signal GetWebPage polls.
    ''' </summary>
    Private Sub wbWW_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wbWW.DocumentCompleted
        If Glob2.blnFormLoading = False Then
            lblWB.Text = "go"
            Application.DoEvents()
        End If
    End Sub

    Private Sub wbWW_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles wbWW.Navigating
        If Glob2.blnFormLoading = False Then
            lblWB.Text = "busy"
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Blocks the UI thread for intVal milliseconds, pumping messages before and after.
    ''' </summary>
    Private Sub GoToSleep(ByRef intVal As Integer)
        Application.DoEvents()
        System.Threading.Thread.Sleep(intVal)
        Application.DoEvents()
    End Sub

    Private Sub txtPd_TextChanged(sender As Object, e As EventArgs) Handles txtPd.TextChanged

    End Sub
End Class
''' <summary>
''' Shared flag that gates the browser event handlers; it starts False and the form load also sets
''' it False.
''' </summary>
Public Class Glob2
    Public Shared blnFormLoading As Boolean = False

End Class
