<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowUserOnError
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
        Me.txtErrorMsg = New System.Windows.Forms.TextBox()
        Me.chkSupress01 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtErrorMsg
        '
        Me.txtErrorMsg.Location = New System.Drawing.Point(12, 12)
        Me.txtErrorMsg.Multiline = True
        Me.txtErrorMsg.Name = "txtErrorMsg"
        Me.txtErrorMsg.ReadOnly = True
        Me.txtErrorMsg.Size = New System.Drawing.Size(360, 131)
        Me.txtErrorMsg.TabIndex = 0
        '
        'chkSupress01
        '
        Me.chkSupress01.AutoSize = True
        Me.chkSupress01.Location = New System.Drawing.Point(12, 209)
        Me.chkSupress01.Name = "chkSupress01"
        Me.chkSupress01.Size = New System.Drawing.Size(319, 21)
        Me.chkSupress01.TabIndex = 1
        Me.chkSupress01.Text = "Supress further error messages for this 'Find'."
        Me.chkSupress01.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(272, 159)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 34)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Continue"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmShowUserOnError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(389, 255)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkSupress01)
        Me.Controls.Add(Me.txtErrorMsg)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmShowUserOnError"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtErrorMsg As Windows.Forms.TextBox
    Friend WithEvents chkSupress01 As Windows.Forms.CheckBox
    Friend WithEvents Button1 As Windows.Forms.Button
End Class
