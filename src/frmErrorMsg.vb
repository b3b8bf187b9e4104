''' <summary>
''' Shows a report or a list (summary report, extension counts, the Find file lists) in a
''' fixed-width font, so columns padded with spaces line up.
''' </summary>
Public Class frmErrorMsg
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
