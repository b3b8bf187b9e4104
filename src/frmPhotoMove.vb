' Partial Windows Forms class part declaring the form's bitmap field and its component container.
Imports PhotoMove.ModConverter
Imports PhotoMove.ModJpegMoveStatics
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The field shares its type's name, so the type is written fully qualified.
    ''' </summary>
    Private Bitmap As System.Drawing.Bitmap

    Private components As System.ComponentModel.IContainer

End Class
