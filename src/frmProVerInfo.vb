''' <summary>
''' Tells a free-edition user what PhotoMove 2 Pro adds: the options the free edition locks.
''' </summary>
Public Class frmProVerInfo
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
