''' <summary>
''' Error notice dialog whose checkbox mirrors its state into the shared
''' Glob.blnSupressFurtherErrorMsgs flag; the button closes it.
''' </summary>
Public Class frmShowUserOnError
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub chkSupress01_CheckedChanged(sender As Object, e As EventArgs) Handles chkSupress01.CheckedChanged
        If chkSupress01.Checked Then
            Glob.blnSupressFurtherErrorMsgs = True
        Else
            Glob.blnSupressFurtherErrorMsgs = False
        End If
    End Sub
End Class
