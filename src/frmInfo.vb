''' <summary>
''' Declares a class with one click handler whose body does nothing.
''' </summary>
Public Class frmInfo

	Private Sub ProgressBar1_Click(sender As System.Object, e As System.EventArgs)

	End Sub
End Class
