Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The update check, the error reports and the registration re-check, against the stand-in for
''' the vendor's server on loopback.
''' </summary>
Public Class VendorServerTests
    Implements IDisposable

    Private prcServer As Process
    Private ReadOnly strReportFile As String = Path.Combine(NewTestFolder(), "reports.txt")

    ''' <summary>
    ''' Starts the stand-in on a free loopback port and points the program's setting at it.
    ''' </summary>
    Private Sub StartServer(strNewestVersion As String)
        Dim tcpFree As New TcpListener(IPAddress.Loopback, 0)
        tcpFree.Start()
        Dim intPort As Integer = CType(tcpFree.LocalEndpoint, IPEndPoint).Port
        tcpFree.Stop()
        prcServer = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VendorServer.exe") & """ " & intPort & " " & strNewestVersion & " """ & strReportFile & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        prcServer.StandardOutput.ReadLine()
        ' This setting change lasts only for the test, because Dispose reloads the saved settings.
        PhotoMove.My.Settings("VendorUrl") = "http://127.0.0.1:" & intPort & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If prcServer IsNot Nothing Then prcServer.Kill()
        PhotoMove.My.Settings.Reload()
    End Sub

    <Fact>
    Public Sub UpdateCheckTellsOfANewerVersionOnly()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        StartServer("2.5.0.1")
        Assert.Equal({"PhotoMove: A newer version of PhotoMove (2.5.0.1) is available." & vbCrLf & vbCrLf & "Please download and install the latest version of PhotoMove 2"}, DialogsDuring(Sub() CallPrivate(frm, "CheckForUpdates")))
        prcServer.Kill()

        StartServer(Application.ProductVersion)
        Assert.Empty(DialogsDuring(Sub() CallPrivate(frm, "CheckForUpdates")))
    End Sub

    <Fact>
    Public Sub UpdateCheckWithNoServerOnlyAddsToTheErrorReport()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        strErrorInfo = ""
        Dim swTime As Stopwatch = Stopwatch.StartNew()

        Assert.Empty(DialogsDuring(Sub() CallPrivate(frm, "CheckForUpdates")))

        Assert.StartsWith("Could not check for updates: ", strErrorInfo)
        Assert.InRange(swTime.ElapsedMilliseconds, 0, 10000)
    End Sub

    <Fact>
    Public Sub The121stErrorReportLinePostsTheBatchOnce()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        StartServer("2.5.0.0")
        strErrorInfo = ""
        ' The counter starts at zero, so the 121st line added below is the one that triggers the
        ' post.
        intErrorReportLineCnt = 0

        For intLine As Integer = 1 To 120
            frm.AddThisToErrorReport("line " & intLine & vbCrLf)
        Next
        Assert.False(File.Exists(strReportFile))
        frm.AddThisToErrorReport("line 121" & vbCrLf)
        frm.AddThisToErrorReport("line 122" & vbCrLf)

        Dim strPosted As String = File.ReadAllText(strReportFile)
        Assert.StartsWith("line 1" & vbCrLf & "line 2" & vbCrLf, strPosted)
        Assert.EndsWith("line 121" & vbCrLf & "Continued..." & vbLf, strPosted)
        Assert.Equal("line 122" & vbCrLf, strErrorInfo)
    End Sub

    <Fact>
    Public Sub ClosingPostsTheErrorReport()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        StartServer("2.5.0.0")
        strErrorInfo = "last words" & vbCrLf

        ' The handler is invoked directly with the form as sender, so no window has to be shown.
        CallPrivate(frm, "frmPhotoMove_FormClosing", frm, New FormClosingEventArgs(CloseReason.UserClosing, False))

        Assert.Equal("last words" & vbCrLf & "Program Terminated Normally" & vbCrLf & vbLf, File.ReadAllText(strReportFile))
        Assert.Equal("", strErrorInfo)
    End Sub

    <Fact>
    Public Sub FailedVerificationWithTheDialogCancelledEndsUnregistered()
        ' The child sets Registered, runs the re-check and cancels the password dialog; a missing
        ' "No End" shows that the process ended during the call.
        Dim strOutput As String = RunChild("recheck")

        Assert.Contains("Please enter the email address and password", strOutput)
        Assert.DoesNotContain("No End", strOutput)
        Assert.EndsWith("Registered: False" & vbLf, strOutput)
    End Sub

End Class
