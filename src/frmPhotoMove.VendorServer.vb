Imports System.Net

Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks the vendor's server for the newest version and tells the user when it is newer than
    ''' this one. A server that can't be reached is only noted in the error report.
    ''' </summary>
    Private Sub CheckForUpdates()
        Dim strNewestVersion As String

        Try
            Using wcVendor As New WebClient()
                strNewestVersion = Trim(wcVendor.DownloadString(My.Settings.VendorUrl & "current_version.php"))
            End Using
            If New Version(strNewestVersion) > New Version(Application.ProductVersion) Then
                MsgBox("A newer version of PhotoMove (" & strNewestVersion & ") is available." & vbCrLf & vbCrLf & "Please download and install the latest version of PhotoMove 2")
            End If
        Catch ex As Exception
            AddThisToErrorReport("Could not check for updates: " & ex.Message & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Posts strPostData to strUrl; empty arguments mean the error report (strErrorInfo) and its
    ''' address on the vendor's server. The report is cleared afterwards so a batch is sent once.
    ''' </summary>
    Public Sub SendHttpPostData(ByVal strUrl As String, ByVal strPostData As String)
        If strUrl = "" Then strUrl = My.Settings.VendorUrl & "error_report.php"
        If strPostData = "" Then strPostData = strErrorInfo

        Try
            Using wcVendor As New WebClient()
                wcVendor.Encoding = System.Text.Encoding.UTF8
                wcVendor.Headers(HttpRequestHeader.ContentType) = "text/plain; charset=utf-8"
                wcVendor.UploadString(strUrl, "POST", strPostData)
            End Using
        Catch ex As Exception
            ' A report that can't be sent is dropped without bothering the user.
        End Try
        strErrorInfo = ""
    End Sub

    ''' <summary>
    ''' The stored registration failed verification, so it no longer counts: the user registers
    ''' again or the program ends.
    ''' </summary>
    Private Sub CheckRegistrationInfo()
        My.Settings.Registered = False
        My.Settings.Save()

        frmIpnPwd.ShowDialog()

        If My.Settings.Registered = False Then
            AddThisToErrorReport("CheckRegistrationInfo: still not registered. Program Terminated." & vbCrLf)
            Me.Close()
            End
        End If
        AddThisToErrorReport("CheckRegistrationInfo: Registered OK." & vbCrLf)
    End Sub

End Class
