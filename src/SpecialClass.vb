Imports System.Diagnostics
Imports System.IO


Public Class SpecialClass

    Dim strAppPath As String

    Public Sub New()
        ' exiftool.exe is expected in the same folder as the executable.
        strAppPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) 'This gets the App path


    End Sub

    Public Sub GetImage(FileName As String)
        Dim ExifTool As New Process()
        ExifTool.StartInfo.FileName = strAppPath & "\exiftool.exe"
        ' The quotes keep a path with spaces as one argument. The preview is written as binary to
        ' standard output.
        ExifTool.StartInfo.Arguments = "-b -previewimage " & Chr(34) & FileName & Chr(34)    'This is the command line argument for exiftool.
        ExifTool.StartInfo.UseShellExecute = False        '<<This rule along with the following rule allow exiftool output to be captured.
        ExifTool.StartInfo.RedirectStandardOutput = True
        ExifTool.StartInfo.CreateNoWindow = True
        ExifTool.Start()
        Dim s As IO.StreamReader = ExifTool.StandardOutput
        ' The raw BaseStream is read rather than text from the reader, which would alter the image
        ' bytes.
        Try
            Using bm As New Bitmap(s.BaseStream)
                ' Always scaled to 330 by 220, whatever the preview's proportions.
                frmPhotoMove.pbxTest.Image = bm.GetThumbnailImage(330, 220, Nothing, IntPtr.Zero)
            End Using
        Catch ex As Exception
            ' The file has no preview image, so ExifTool wrote nothing.
            frmPhotoMove.pbxTest.Image = Nothing
        Finally
            ExifTool.Close()
        End Try
    End Sub

End Class
