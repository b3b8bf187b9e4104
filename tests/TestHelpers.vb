Imports System.Diagnostics
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Steps the tests share: folders and photos made with exiftool, the main form as Load leaves it
''' past the licence check, private members, and dialogs that a timer closes.
''' </summary>
Module TestHelpers

    Public Function NewTestFolder() As String
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "photomove-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        Return strFolder
    End Function

    ''' <summary>
    ''' A small JPEG; exiftool writes the camera model and the date taken when they are given.
    ''' </summary>
    Public Sub MakePhoto(strFile As String, Optional strModel As String = Nothing, Optional strDateTaken As String = Nothing, Optional strComment As String = Nothing)
        Directory.CreateDirectory(Path.GetDirectoryName(strFile))
        Using bmpPhoto As New Drawing.Bitmap(8, 8)
            bmpPhoto.Save(strFile, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim strArgs As String = ""
        If strModel IsNot Nothing Then strArgs &= " -Make=TestMake ""-Model=" & strModel & """"
        If strDateTaken IsNot Nothing Then strArgs &= " ""-DateTimeOriginal=" & strDateTaken & """"
        If strComment IsNot Nothing Then strArgs &= " ""-Comment=" & strComment & """"
        If strArgs <> "" Then RunProgram("exiftool", "-q -overwrite_original" & strArgs & " """ & strFile & """")
    End Sub

    Public Function RunProgram(strProgram As String, strArgs As String) As String
        Dim psiRun As New ProcessStartInfo(strProgram, strArgs) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using prcRun As Process = Process.Start(psiRun)
            Dim strOutput As String = prcRun.StandardOutput.ReadToEnd()
            prcRun.WaitForExit()
            Return strOutput
        End Using
    End Function

    ''' <summary>
    ''' Runs this test program as a child process (see Program.Main) and returns what it printed.
    ''' </summary>
    Public Function RunChild(strArgs As String) As String
        Return RunProgram("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoMove.Tests.exe") & """ " & strArgs)
    End Function

    ''' <summary>
    ''' A new main form filled as frmPhotoMove_Load fills it after the licence check.
    ''' </summary>
    Public Function NewPhotoMoveForm(strInputDir As String, strOutputDir As String, Optional blnPro As Boolean = True) As frmPhotoMove
        blnInitializingProgram = True
        PhotoMove.My.Settings.ProOrFree = If(blnPro, "Pro", "Free")
        Dim frm As New frmPhotoMove()
        frm.txtInputDir.Text = strInputDir
        frm.txtOutputDir.Text = strOutputDir
        frm.chkIncludeSubfolders.Checked = True
        frm.rbByFilename.Checked = True
        frm.cboStructure.DisplayMember = "Key"
        frm.cboStructure.ValueMember = "Value"
        frm.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo, Day", 0))
        frm.cboStructure.Items.Add(New DictionaryEntry("YMD (Single Folder)", 10))
        frm.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo, Day, Camera Model", 1))
        frm.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo", 2))
        frm.cboStructure.Items.Add(New DictionaryEntry("Yr, Mo, Camera Model", 3))
        frm.cboStructure.Items.Add(New DictionaryEntry("Camera Model, Yr, Mo, Day", 4))
        frm.cboStructure.Items.Add(New DictionaryEntry("Camera Model, Yr, Mo", 5))
        frm.cboStructure.Items.Add(New DictionaryEntry("Year Only", 6))
        frm.cboStructure.Items.Add(New DictionaryEntry("Month Only", 7))
        frm.cboStructure.Items.Add(New DictionaryEntry("Day Only", 8))
        frm.cboStructure.Items.Add(New DictionaryEntry("Camera Model, Yr", 9))
        frm.cboStructure.SelectedIndex = 0
        frm.cboCollisionAction.Items.Add("Do Not Move or Copy")
        If blnPro Then
            frm.cboCollisionAction.Items.Add("Add '-Copy###', then Move or Copy")
            frm.cboCollisionAction.Items.Add("Overwrite the Existing File")
            frm.cboCollisionAction.Items.Add("Move to specified Duplicates Folder:")
        Else
            CallPrivate(frm, "DisableProFeatures")
        End If
        frm.cboCollisionAction.SelectedIndex = 0
        blnInitializingProgram = False
        Return frm
    End Function

    Public Function CallPrivate(obj As Object, strName As String, ParamArray args() As Object) As Object
        Return obj.GetType().GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(obj, args)
    End Function

    ''' <summary>
    ''' Find Photos on the form's input folder, as cmdFindPhotos does; True when Find refused.
    ''' </summary>
    Public Function FindPhotos(frm As frmPhotoMove) As Boolean
        Dim args() As Object = {False}
        CallPrivate(frm, "ClickTheFindButton", args)
        Return args(0)
    End Function

    ''' <summary>
    ''' Runs the action while a timer hands each dialog it opens to handleDialog (by default: close
    ''' it). Returns "title: text" of each dialog seen.
    ''' </summary>
    Public Function DialogsDuring(action As Action, Optional handleDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim lstDialogs As New List(Of String)
        Dim tmrDialogs As New Timer With {.Interval = 200}
        AddHandler tmrDialogs.Tick,
            Sub()
                For Each frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                    lstDialogs.Add(frm.Text & ": " & DialogText(frm))
                    If handleDialog Is Nothing Then frm.Close() Else handleDialog(frm)
                Next
            End Sub
        tmrDialogs.Start()
        Try
            action()
        Finally
            tmrDialogs.Dispose()
        End Try
        Return lstDialogs
    End Function

    Public Function DialogText(frm As Form) As String
        Dim fiMessage As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fiMessage IsNot Nothing Then Return fiMessage.GetValue(frm)
        Return String.Join(vbLf, frm.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function

End Module
