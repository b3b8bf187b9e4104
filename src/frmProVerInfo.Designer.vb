<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProVerInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProFeatures = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProFeatures
        '
        Me.lblProFeatures.Location = New System.Drawing.Point(12, 12)
        Me.lblProFeatures.Name = "lblProFeatures"
        Me.lblProFeatures.Size = New System.Drawing.Size(460, 250)
        Me.lblProFeatures.TabIndex = 0
        Me.lblProFeatures.Text = "PhotoMove 2 Pro enables all options:" & vbCrLf & vbCrLf &
            "- Every output folder structure, camera model folders included" & vbCrLf &
            "- Dashes or no separator in folder names" & vbCrLf &
            "- Include or leave out subfolders" & vbCrLf &
            "- Duplicates by file name or by file contents, and every duplicate action:" & vbCrLf &
            "   add '-Copy###', overwrite, or move to a duplicates folder" & vbCrLf &
            "- Files with no Exif date: use the file date, or copy or move them to a folder" & vbCrLf &
            "- Choose the file types and camera models to copy or move" & vbCrLf &
            "- All command line options"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(372, 272)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 34)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmProVerInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(484, 318)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblProFeatures)
        Me.Name = "frmProVerInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhotoMove 2 Pro"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProFeatures As Windows.Forms.Label
    Friend WithEvents cmdClose As Windows.Forms.Button
End Class
