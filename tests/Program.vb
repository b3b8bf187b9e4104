Imports Xunit
Module Program
    Sub Main(args As String())
    End Sub
End Module
Public Class Probe
    <Fact>
    Public Sub ShowPaths()
        Console.WriteLine("EXE=" & Application.ExecutablePath)
        Console.WriteLine("APPDATA=" & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
        Console.WriteLine("URL=" & PhotoMove.My.Settings.VendorUrl)
        Console.WriteLine("THREAD=" & Threading.Thread.CurrentThread.ManagedThreadId & " " & Threading.Thread.CurrentThread.GetApartmentState().ToString)
        Dim f As New frmPhotoMove()
        Console.WriteLine("FORM=" & f.cmdCheckExt.Text)
    End Sub
End Class
