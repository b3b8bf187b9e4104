<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoMove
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutoMove))
        Me.txtAutoWatch01 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdChooseAutoWatch01 = New System.Windows.Forms.Button()
        Me.cmdOpenFolder01 = New System.Windows.Forms.Button()
        Me.txtAutoWatch02 = New System.Windows.Forms.TextBox()
        Me.cmdChooseAutoWatch02 = New System.Windows.Forms.Button()
        Me.cmdOpenFolder02 = New System.Windows.Forms.Button()
        Me.txtAutoWatch03 = New System.Windows.Forms.TextBox()
        Me.cmdChooseAutoWatch03 = New System.Windows.Forms.Button()
        Me.cmdOpenFolder03 = New System.Windows.Forms.Button()
        Me.txtAutoWatch04 = New System.Windows.Forms.TextBox()
        Me.cmdChooseAutoWatch04 = New System.Windows.Forms.Button()
        Me.cmdOpenFolder04 = New System.Windows.Forms.Button()
        Me.txtAutoWatch05 = New System.Windows.Forms.TextBox()
        Me.cmdChooseAutoWatch05 = New System.Windows.Forms.Button()
        Me.cmdOpenFolder05 = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAutoDestination = New System.Windows.Forms.TextBox()
        Me.cmdChooseAutoDestination = New System.Windows.Forms.Button()
        Me.cmdOpenDestinationFolder = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.rbCopy = New System.Windows.Forms.RadioButton()
        Me.rbMove = New System.Windows.Forms.RadioButton()
        Me.chkAutoRunAutoMove = New System.Windows.Forms.CheckBox()
        Me.chkPromptBeforeRunningAutoMove = New System.Windows.Forms.CheckBox()
        Me.cmdExecuteAutoMove = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.cmdCheckForFiles = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtAutoWatch01
        '
        Me.txtAutoWatch01.Location = New System.Drawing.Point(13, 29)
        Me.txtAutoWatch01.Name = "txtAutoWatch01"
        Me.txtAutoWatch01.Size = New System.Drawing.Size(462, 20)
        Me.txtAutoWatch01.TabIndex = 2
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAutoWatch01)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdChooseAutoWatch01)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpenFolder01)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAutoWatch02)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdChooseAutoWatch02)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpenFolder02)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAutoWatch03)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdChooseAutoWatch03)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpenFolder03)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAutoWatch04)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdChooseAutoWatch04)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpenFolder04)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtAutoWatch05)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdChooseAutoWatch05)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpenFolder05)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(660, 175)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.Label1, True)
        Me.Label1.Location = New System.Drawing.Point(13, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 12, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Watch These Folders:"
        '
        'cmdChooseAutoWatch01
        '
        Me.cmdChooseAutoWatch01.AutoSize = True
        Me.cmdChooseAutoWatch01.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChooseAutoWatch01.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdChooseAutoWatch01.Location = New System.Drawing.Point(481, 29)
        Me.cmdChooseAutoWatch01.Name = "cmdChooseAutoWatch01"
        Me.cmdChooseAutoWatch01.Size = New System.Drawing.Size(89, 22)
        Me.cmdChooseAutoWatch01.TabIndex = 6
        Me.cmdChooseAutoWatch01.Text = "Choose Folder"
        Me.cmdChooseAutoWatch01.UseVisualStyleBackColor = True
        '
        'cmdOpenFolder01
        '
        Me.cmdOpenFolder01.AutoSize = True
        Me.cmdOpenFolder01.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdOpenFolder01.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FlowLayoutPanel1.SetFlowBreak(Me.cmdOpenFolder01, True)
        Me.cmdOpenFolder01.Location = New System.Drawing.Point(576, 29)
        Me.cmdOpenFolder01.Name = "cmdOpenFolder01"
        Me.cmdOpenFolder01.Size = New System.Drawing.Size(79, 22)
        Me.cmdOpenFolder01.TabIndex = 13
        Me.cmdOpenFolder01.Text = "Open Folder"
        Me.cmdOpenFolder01.UseVisualStyleBackColor = True
        '
        'txtAutoWatch02
        '
        Me.txtAutoWatch02.Location = New System.Drawing.Point(13, 57)
        Me.txtAutoWatch02.Name = "txtAutoWatch02"
        Me.txtAutoWatch02.Size = New System.Drawing.Size(462, 20)
        Me.txtAutoWatch02.TabIndex = 4
        '
        'cmdChooseAutoWatch02
        '
        Me.cmdChooseAutoWatch02.AutoSize = True
        Me.cmdChooseAutoWatch02.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChooseAutoWatch02.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdChooseAutoWatch02.Location = New System.Drawing.Point(481, 57)
        Me.cmdChooseAutoWatch02.Name = "cmdChooseAutoWatch02"
        Me.cmdChooseAutoWatch02.Size = New System.Drawing.Size(89, 22)
        Me.cmdChooseAutoWatch02.TabIndex = 8
        Me.cmdChooseAutoWatch02.Text = "Choose Folder"
        Me.cmdChooseAutoWatch02.UseVisualStyleBackColor = True
        '
        'cmdOpenFolder02
        '
        Me.cmdOpenFolder02.AutoSize = True
        Me.cmdOpenFolder02.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdOpenFolder02.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FlowLayoutPanel1.SetFlowBreak(Me.cmdOpenFolder02, True)
        Me.cmdOpenFolder02.Location = New System.Drawing.Point(576, 57)
        Me.cmdOpenFolder02.Name = "cmdOpenFolder02"
        Me.cmdOpenFolder02.Size = New System.Drawing.Size(79, 22)
        Me.cmdOpenFolder02.TabIndex = 14
        Me.cmdOpenFolder02.Text = "Open Folder"
        Me.cmdOpenFolder02.UseVisualStyleBackColor = True
        '
        'txtAutoWatch03
        '
        Me.txtAutoWatch03.Location = New System.Drawing.Point(13, 85)
        Me.txtAutoWatch03.Name = "txtAutoWatch03"
        Me.txtAutoWatch03.Size = New System.Drawing.Size(462, 20)
        Me.txtAutoWatch03.TabIndex = 5
        '
        'cmdChooseAutoWatch03
        '
        Me.cmdChooseAutoWatch03.AutoSize = True
        Me.cmdChooseAutoWatch03.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChooseAutoWatch03.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdChooseAutoWatch03.Location = New System.Drawing.Point(481, 85)
        Me.cmdChooseAutoWatch03.Name = "cmdChooseAutoWatch03"
        Me.cmdChooseAutoWatch03.Size = New System.Drawing.Size(89, 22)
        Me.cmdChooseAutoWatch03.TabIndex = 7
        Me.cmdChooseAutoWatch03.Text = "Choose Folder"
        Me.cmdChooseAutoWatch03.UseVisualStyleBackColor = True
        '
        'cmdOpenFolder03
        '
        Me.cmdOpenFolder03.AutoSize = True
        Me.cmdOpenFolder03.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdOpenFolder03.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FlowLayoutPanel1.SetFlowBreak(Me.cmdOpenFolder03, True)
        Me.cmdOpenFolder03.Location = New System.Drawing.Point(576, 85)
        Me.cmdOpenFolder03.Name = "cmdOpenFolder03"
        Me.cmdOpenFolder03.Size = New System.Drawing.Size(79, 22)
        Me.cmdOpenFolder03.TabIndex = 15
        Me.cmdOpenFolder03.Text = "Open Folder"
        Me.cmdOpenFolder03.UseVisualStyleBackColor = True
        '
        'txtAutoWatch04
        '
        Me.txtAutoWatch04.Location = New System.Drawing.Point(13, 113)
        Me.txtAutoWatch04.Name = "txtAutoWatch04"
        Me.txtAutoWatch04.Size = New System.Drawing.Size(462, 20)
        Me.txtAutoWatch04.TabIndex = 9
        '
        'cmdChooseAutoWatch04
        '
        Me.cmdChooseAutoWatch04.AutoSize = True
        Me.cmdChooseAutoWatch04.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChooseAutoWatch04.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdChooseAutoWatch04.Location = New System.Drawing.Point(481, 113)
        Me.cmdChooseAutoWatch04.Name = "cmdChooseAutoWatch04"
        Me.cmdChooseAutoWatch04.Size = New System.Drawing.Size(89, 22)
        Me.cmdChooseAutoWatch04.TabIndex = 10
        Me.cmdChooseAutoWatch04.Text = "Choose Folder"
        Me.cmdChooseAutoWatch04.UseVisualStyleBackColor = True
        '
        'cmdOpenFolder04
        '
        Me.cmdOpenFolder04.AutoSize = True
        Me.cmdOpenFolder04.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdOpenFolder04.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FlowLayoutPanel1.SetFlowBreak(Me.cmdOpenFolder04, True)
        Me.cmdOpenFolder04.Location = New System.Drawing.Point(576, 113)
        Me.cmdOpenFolder04.Name = "cmdOpenFolder04"
        Me.cmdOpenFolder04.Size = New System.Drawing.Size(79, 22)
        Me.cmdOpenFolder04.TabIndex = 16
        Me.cmdOpenFolder04.Text = "Open Folder"
        Me.cmdOpenFolder04.UseVisualStyleBackColor = True
        '
        'txtAutoWatch05
        '
        Me.txtAutoWatch05.Location = New System.Drawing.Point(13, 141)
        Me.txtAutoWatch05.Name = "txtAutoWatch05"
        Me.txtAutoWatch05.Size = New System.Drawing.Size(462, 20)
        Me.txtAutoWatch05.TabIndex = 11
        '
        'cmdChooseAutoWatch05
        '
        Me.cmdChooseAutoWatch05.AutoSize = True
        Me.cmdChooseAutoWatch05.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChooseAutoWatch05.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdChooseAutoWatch05.Location = New System.Drawing.Point(481, 141)
        Me.cmdChooseAutoWatch05.Name = "cmdChooseAutoWatch05"
        Me.cmdChooseAutoWatch05.Size = New System.Drawing.Size(89, 22)
        Me.cmdChooseAutoWatch05.TabIndex = 12
        Me.cmdChooseAutoWatch05.Text = "Choose Folder"
        Me.cmdChooseAutoWatch05.UseVisualStyleBackColor = True
        '
        'cmdOpenFolder05
        '
        Me.cmdOpenFolder05.AutoSize = True
        Me.cmdOpenFolder05.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdOpenFolder05.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FlowLayoutPanel1.SetFlowBreak(Me.cmdOpenFolder05, True)
        Me.cmdOpenFolder05.Location = New System.Drawing.Point(576, 141)
        Me.cmdOpenFolder05.Name = "cmdOpenFolder05"
        Me.cmdOpenFolder05.Size = New System.Drawing.Size(79, 22)
        Me.cmdOpenFolder05.TabIndex = 17
        Me.cmdOpenFolder05.Text = "Open Folder"
        Me.cmdOpenFolder05.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtAutoDestination)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmdChooseAutoDestination)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmdOpenDestinationFolder)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(2, 184)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(660, 62)
        Me.FlowLayoutPanel2.TabIndex = 4
        '
        'Label2
        '
        Me.FlowLayoutPanel2.SetFlowBreak(Me.Label2, True)
        Me.Label2.Location = New System.Drawing.Point(13, 10)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Destination Folder:"
        '
        'txtAutoDestination
        '
        Me.txtAutoDestination.Location = New System.Drawing.Point(13, 29)
        Me.txtAutoDestination.Name = "txtAutoDestination"
        Me.txtAutoDestination.Size = New System.Drawing.Size(462, 20)
        Me.txtAutoDestination.TabIndex = 2
        '
        'cmdChooseAutoDestination
        '
        Me.cmdChooseAutoDestination.AutoSize = True
        Me.cmdChooseAutoDestination.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdChooseAutoDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdChooseAutoDestination.Location = New System.Drawing.Point(481, 29)
        Me.cmdChooseAutoDestination.Name = "cmdChooseAutoDestination"
        Me.cmdChooseAutoDestination.Size = New System.Drawing.Size(89, 22)
        Me.cmdChooseAutoDestination.TabIndex = 6
        Me.cmdChooseAutoDestination.Text = "Choose Folder"
        Me.cmdChooseAutoDestination.UseVisualStyleBackColor = True
        '
        'cmdOpenDestinationFolder
        '
        Me.cmdOpenDestinationFolder.AutoSize = True
        Me.cmdOpenDestinationFolder.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdOpenDestinationFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FlowLayoutPanel2.SetFlowBreak(Me.cmdOpenDestinationFolder, True)
        Me.cmdOpenDestinationFolder.Location = New System.Drawing.Point(576, 29)
        Me.cmdOpenDestinationFolder.Name = "cmdOpenDestinationFolder"
        Me.cmdOpenDestinationFolder.Size = New System.Drawing.Size(79, 22)
        Me.cmdOpenDestinationFolder.TabIndex = 18
        Me.cmdOpenDestinationFolder.Text = "Open Folder"
        Me.cmdOpenDestinationFolder.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.AutoSize = True
        Me.cmdClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdClose.Location = New System.Drawing.Point(612, 378)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(38, 22)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Exit"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.rbCopy)
        Me.FlowLayoutPanel3.Controls.Add(Me.rbMove)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(2, 268)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(416, 55)
        Me.FlowLayoutPanel3.TabIndex = 8
        '
        'rbCopy
        '
        Me.rbCopy.AutoSize = True
        Me.rbCopy.Checked = True
        Me.FlowLayoutPanel3.SetFlowBreak(Me.rbCopy, True)
        Me.rbCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCopy.Location = New System.Drawing.Point(13, 3)
        Me.rbCopy.Name = "rbCopy"
        Me.rbCopy.Size = New System.Drawing.Size(286, 19)
        Me.rbCopy.TabIndex = 0
        Me.rbCopy.TabStop = True
        Me.rbCopy.Text = "COPY Files to Destination Folder (only new files)"
        Me.rbCopy.UseVisualStyleBackColor = True
        '
        'rbMove
        '
        Me.rbMove.AutoSize = True
        Me.FlowLayoutPanel3.SetFlowBreak(Me.rbMove, True)
        Me.rbMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMove.Location = New System.Drawing.Point(13, 28)
        Me.rbMove.Name = "rbMove"
        Me.rbMove.Size = New System.Drawing.Size(205, 19)
        Me.rbMove.TabIndex = 1
        Me.rbMove.Text = "MOVE Files to Destination Folder"
        Me.rbMove.UseVisualStyleBackColor = True
        '
        'chkAutoRunAutoMove
        '
        Me.chkAutoRunAutoMove.AutoSize = True
        Me.chkAutoRunAutoMove.Location = New System.Drawing.Point(434, 268)
        Me.chkAutoRunAutoMove.Name = "chkAutoRunAutoMove"
        Me.chkAutoRunAutoMove.Size = New System.Drawing.Size(228, 17)
        Me.chkAutoRunAutoMove.TabIndex = 0
        Me.chkAutoRunAutoMove.Text = "Run Automatically when PhotoMove Starts"
        Me.chkAutoRunAutoMove.UseVisualStyleBackColor = True
        '
        'chkPromptBeforeRunningAutoMove
        '
        Me.chkPromptBeforeRunningAutoMove.AutoSize = True
        Me.chkPromptBeforeRunningAutoMove.Checked = True
        Me.chkPromptBeforeRunningAutoMove.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPromptBeforeRunningAutoMove.Location = New System.Drawing.Point(434, 293)
        Me.chkPromptBeforeRunningAutoMove.Name = "chkPromptBeforeRunningAutoMove"
        Me.chkPromptBeforeRunningAutoMove.Size = New System.Drawing.Size(223, 17)
        Me.chkPromptBeforeRunningAutoMove.TabIndex = 9
        Me.chkPromptBeforeRunningAutoMove.Text = "If using AutoStart, Prompt Before Running"
        Me.chkPromptBeforeRunningAutoMove.UseVisualStyleBackColor = True
        '
        'cmdExecuteAutoMove
        '
        Me.cmdExecuteAutoMove.AutoSize = True
        Me.cmdExecuteAutoMove.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdExecuteAutoMove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdExecuteAutoMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExecuteAutoMove.Location = New System.Drawing.Point(369, 371)
        Me.cmdExecuteAutoMove.Name = "cmdExecuteAutoMove"
        Me.cmdExecuteAutoMove.Size = New System.Drawing.Size(212, 29)
        Me.cmdExecuteAutoMove.TabIndex = 10
        Me.cmdExecuteAutoMove.Text = "Click to Execute AutoMove"
        Me.cmdExecuteAutoMove.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.White
        Me.lblInfo.Location = New System.Drawing.Point(12, 336)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblInfo.Size = New System.Drawing.Size(635, 22)
        Me.lblInfo.TabIndex = 11
        Me.lblInfo.Visible = False
        '
        'cmdCheckForFiles
        '
        Me.cmdCheckForFiles.AutoSize = True
        Me.cmdCheckForFiles.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdCheckForFiles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCheckForFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckForFiles.Location = New System.Drawing.Point(12, 371)
        Me.cmdCheckForFiles.Name = "cmdCheckForFiles"
        Me.cmdCheckForFiles.Size = New System.Drawing.Size(246, 29)
        Me.cmdCheckForFiles.TabIndex = 12
        Me.cmdCheckForFiles.Text = "Check for Files to Move or Copy"
        Me.cmdCheckForFiles.UseVisualStyleBackColor = True
        '
        'frmAutoMove
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(673, 409)
        Me.Controls.Add(Me.cmdCheckForFiles)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cmdExecuteAutoMove)
        Me.Controls.Add(Me.chkPromptBeforeRunningAutoMove)
        Me.Controls.Add(Me.FlowLayoutPanel3)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.chkAutoRunAutoMove)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAutoMove"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AutoMove"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAutoWatch01 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAutoWatch02 As System.Windows.Forms.TextBox
    Friend WithEvents txtAutoWatch03 As System.Windows.Forms.TextBox
    Friend WithEvents cmdChooseAutoWatch01 As System.Windows.Forms.Button
    Friend WithEvents cmdChooseAutoWatch02 As System.Windows.Forms.Button
    Friend WithEvents cmdChooseAutoWatch03 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAutoDestination As System.Windows.Forms.TextBox
    Friend WithEvents cmdChooseAutoDestination As System.Windows.Forms.Button
    Friend WithEvents txtAutoWatch04 As System.Windows.Forms.TextBox
    Friend WithEvents cmdChooseAutoWatch04 As System.Windows.Forms.Button
    Friend WithEvents txtAutoWatch05 As System.Windows.Forms.TextBox
    Friend WithEvents cmdChooseAutoWatch05 As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkAutoRunAutoMove As System.Windows.Forms.CheckBox
    Friend WithEvents rbCopy As System.Windows.Forms.RadioButton
    Friend WithEvents rbMove As System.Windows.Forms.RadioButton
    Friend WithEvents chkPromptBeforeRunningAutoMove As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExecuteAutoMove As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents cmdCheckForFiles As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolder01 As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolder02 As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolder03 As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolder04 As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolder05 As System.Windows.Forms.Button
    Friend WithEvents cmdOpenDestinationFolder As System.Windows.Forms.Button
End Class
