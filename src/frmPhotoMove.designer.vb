Partial Class frmPhotoMove
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhotoMove))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoMoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterRegistrationInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendErrorBugReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdCancelCopyOrMove = New System.Windows.Forms.Button()
        Me.chkAlwaysShowReportCopyMove = New System.Windows.Forms.CheckBox()
        Me.cmdDetailedReport = New System.Windows.Forms.Button()
        Me.lblMoveOrCopyDesc = New System.Windows.Forms.Label()
        Me.lblMoveOrCopyCount = New System.Windows.Forms.Label()
        Me.cmdMove = New System.Windows.Forms.Button()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblBadExifImageCnt = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAllFilesCount = New System.Windows.Forms.Label()
        Me.cmdShowInvalidList = New System.Windows.Forms.Button()
        Me.cmdShowList = New System.Windows.Forms.Button()
        Me.pnlShowWhenRecursing = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblCurrentExifDir = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAllImageCnt = New System.Windows.Forms.Label()
        Me.lblExifImageCnt = New System.Windows.Forms.Label()
        Me.cmdFindPhotos = New System.Windows.Forms.Button()
        Me.picSearching = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdShellToSummaryCsv = New System.Windows.Forms.Button()
        Me.txtOutputDir = New System.Windows.Forms.TextBox()
        Me.cmdBrowseOutput = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdCountExt = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chkIncludeSubfolders = New System.Windows.Forms.CheckBox()
        Me.txtInputDir = New System.Windows.Forms.TextBox()
        Me.cmdBrowseInput = New System.Windows.Forms.Button()
        Me.flpOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboStructure = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rbStrict = New System.Windows.Forms.RadioButton()
        Me.rbByFilename = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDuplicatesTo = New System.Windows.Forms.Label()
        Me.cmdChooseDuplicatesFolder = New System.Windows.Forms.Button()
        Me.txtSendDuplicatesHere = New System.Windows.Forms.TextBox()
        Me.cboCollisionAction = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtNoExif = New System.Windows.Forms.TextBox()
        Me.chkUseFileDate = New System.Windows.Forms.CheckBox()
        Me.chkUseAlternateFolder = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbExtNoDate = New System.Windows.Forms.CheckedListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbExt = New System.Windows.Forms.CheckedListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCountingTypes = New System.Windows.Forms.Label()
        Me.cmdCheckExt = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbModelNoDate = New System.Windows.Forms.CheckedListBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbModel = New System.Windows.Forms.CheckedListBox()
        Me.cmdCheckModel = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkAllowFolderDescription = New System.Windows.Forms.CheckBox()
        Me.chkNoSeparator = New System.Windows.Forms.CheckBox()
        Me.chkDoNotCreateDuplicatesOfDuplicates = New System.Windows.Forms.CheckBox()
        Me.chkUseDashes = New System.Windows.Forms.CheckBox()
        Me.pbxTest = New System.Windows.Forms.PictureBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.fbdInput = New System.Windows.Forms.FolderBrowserDialog()
        Me.fbdOutput = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.fbdNoExif = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlShowWhenRecursing.SuspendLayout()
        CType(Me.picSearching, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.flpOptions.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.pbxTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.flpOptions)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(1250, 826)
        Me.SplitContainer1.SplitterDistance = 735
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(735, 826)
        Me.Panel1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AutoMoveToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(309, 28)
        Me.MenuStrip1.TabIndex = 23
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EXitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(46, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'EXitToolStripMenuItem
        '
        Me.EXitToolStripMenuItem.Name = "EXitToolStripMenuItem"
        Me.EXitToolStripMenuItem.Size = New System.Drawing.Size(118, 26)
        Me.EXitToolStripMenuItem.Text = "e&Xit"
        '
        'AutoMoveToolStripMenuItem
        '
        Me.AutoMoveToolStripMenuItem.Name = "AutoMoveToolStripMenuItem"
        Me.AutoMoveToolStripMenuItem.Size = New System.Drawing.Size(92, 24)
        Me.AutoMoveToolStripMenuItem.Text = "AutoMove"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterRegistrationInfoToolStripMenuItem, Me.DocumentationToolStripMenuItem, Me.SendErrorBugReportToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(55, 24)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'EnterRegistrationInfoToolStripMenuItem
        '
        Me.EnterRegistrationInfoToolStripMenuItem.Name = "EnterRegistrationInfoToolStripMenuItem"
        Me.EnterRegistrationInfoToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.EnterRegistrationInfoToolStripMenuItem.Text = "Enter Registration Info"
        '
        'DocumentationToolStripMenuItem
        '
        Me.DocumentationToolStripMenuItem.Name = "DocumentationToolStripMenuItem"
        Me.DocumentationToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.DocumentationToolStripMenuItem.Text = "Documentation Online"
        '
        'SendErrorBugReportToolStripMenuItem
        '
        Me.SendErrorBugReportToolStripMenuItem.Name = "SendErrorBugReportToolStripMenuItem"
        Me.SendErrorBugReportToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.SendErrorBugReportToolStripMenuItem.Text = "Send Error/Bug Report"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.AboutToolStripMenuItem.Text = "About PhotoMove"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdCancelCopyOrMove)
        Me.GroupBox4.Controls.Add(Me.chkAlwaysShowReportCopyMove)
        Me.GroupBox4.Controls.Add(Me.cmdDetailedReport)
        Me.GroupBox4.Controls.Add(Me.lblMoveOrCopyDesc)
        Me.GroupBox4.Controls.Add(Me.lblMoveOrCopyCount)
        Me.GroupBox4.Controls.Add(Me.cmdMove)
        Me.GroupBox4.Controls.Add(Me.cmdCopy)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(18, 656)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(696, 165)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Step 4: Copy or Move Photos to Date Sorted Folders"
        '
        'cmdCancelCopyOrMove
        '
        Me.cmdCancelCopyOrMove.Location = New System.Drawing.Point(299, 30)
        Me.cmdCancelCopyOrMove.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancelCopyOrMove.Name = "cmdCancelCopyOrMove"
        Me.cmdCancelCopyOrMove.Size = New System.Drawing.Size(95, 35)
        Me.cmdCancelCopyOrMove.TabIndex = 19
        Me.cmdCancelCopyOrMove.Text = "Cancel"
        Me.cmdCancelCopyOrMove.UseVisualStyleBackColor = True
        Me.cmdCancelCopyOrMove.Visible = False
        '
        'chkAlwaysShowReportCopyMove
        '
        Me.chkAlwaysShowReportCopyMove.AutoSize = True
        Me.chkAlwaysShowReportCopyMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlwaysShowReportCopyMove.Location = New System.Drawing.Point(299, 129)
        Me.chkAlwaysShowReportCopyMove.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAlwaysShowReportCopyMove.Name = "chkAlwaysShowReportCopyMove"
        Me.chkAlwaysShowReportCopyMove.Size = New System.Drawing.Size(340, 21)
        Me.chkAlwaysShowReportCopyMove.TabIndex = 18
        Me.chkAlwaysShowReportCopyMove.Text = "Always show summary report after Copy or Move."
        Me.chkAlwaysShowReportCopyMove.UseVisualStyleBackColor = True
        '
        'cmdDetailedReport
        '
        Me.cmdDetailedReport.Location = New System.Drawing.Point(20, 120)
        Me.cmdDetailedReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDetailedReport.Name = "cmdDetailedReport"
        Me.cmdDetailedReport.Size = New System.Drawing.Size(241, 35)
        Me.cmdDetailedReport.TabIndex = 16
        Me.cmdDetailedReport.Text = "Show Summary Report"
        Me.cmdDetailedReport.UseVisualStyleBackColor = True
        '
        'lblMoveOrCopyDesc
        '
        Me.lblMoveOrCopyDesc.BackColor = System.Drawing.Color.White
        Me.lblMoveOrCopyDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoveOrCopyDesc.ForeColor = System.Drawing.Color.Black
        Me.lblMoveOrCopyDesc.Location = New System.Drawing.Point(150, 72)
        Me.lblMoveOrCopyDesc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMoveOrCopyDesc.Name = "lblMoveOrCopyDesc"
        Me.lblMoveOrCopyDesc.Size = New System.Drawing.Size(544, 31)
        Me.lblMoveOrCopyDesc.TabIndex = 15
        Me.lblMoveOrCopyDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMoveOrCopyDesc.Visible = False
        '
        'lblMoveOrCopyCount
        '
        Me.lblMoveOrCopyCount.BackColor = System.Drawing.Color.White
        Me.lblMoveOrCopyCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoveOrCopyCount.ForeColor = System.Drawing.Color.Black
        Me.lblMoveOrCopyCount.Location = New System.Drawing.Point(20, 72)
        Me.lblMoveOrCopyCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMoveOrCopyCount.Name = "lblMoveOrCopyCount"
        Me.lblMoveOrCopyCount.Size = New System.Drawing.Size(120, 31)
        Me.lblMoveOrCopyCount.TabIndex = 14
        Me.lblMoveOrCopyCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMoveOrCopyCount.Visible = False
        '
        'cmdMove
        '
        Me.cmdMove.Location = New System.Drawing.Point(401, 30)
        Me.cmdMove.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMove.Name = "cmdMove"
        Me.cmdMove.Size = New System.Drawing.Size(294, 35)
        Me.cmdMove.TabIndex = 6
        Me.cmdMove.Text = "MOVE to Destination Folders"
        Me.cmdMove.UseVisualStyleBackColor = True
        '
        'cmdCopy
        '
        Me.cmdCopy.Location = New System.Drawing.Point(20, 30)
        Me.cmdCopy.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(271, 35)
        Me.cmdCopy.TabIndex = 2
        Me.cmdCopy.Text = "COPY to Destination Folders"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblBadExifImageCnt)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.lblAllFilesCount)
        Me.GroupBox3.Controls.Add(Me.cmdShowInvalidList)
        Me.GroupBox3.Controls.Add(Me.cmdShowList)
        Me.GroupBox3.Controls.Add(Me.pnlShowWhenRecursing)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblAllImageCnt)
        Me.GroupBox3.Controls.Add(Me.lblExifImageCnt)
        Me.GroupBox3.Controls.Add(Me.cmdFindPhotos)
        Me.GroupBox3.Controls.Add(Me.picSearching)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(18, 319)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(696, 329)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Step 3: Find Photos to Move or Copy:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(306, 144)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(388, 31)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Have Exif Data But No Valid Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBadExifImageCnt
        '
        Me.lblBadExifImageCnt.BackColor = System.Drawing.Color.White
        Me.lblBadExifImageCnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBadExifImageCnt.ForeColor = System.Drawing.Color.Black
        Me.lblBadExifImageCnt.Location = New System.Drawing.Point(201, 144)
        Me.lblBadExifImageCnt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBadExifImageCnt.Name = "lblBadExifImageCnt"
        Me.lblBadExifImageCnt.Size = New System.Drawing.Size(100, 31)
        Me.lblBadExifImageCnt.TabIndex = 21
        Me.lblBadExifImageCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(306, 28)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(388, 31)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Total Files Checked In All Folders"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllFilesCount
        '
        Me.lblAllFilesCount.BackColor = System.Drawing.Color.White
        Me.lblAllFilesCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAllFilesCount.ForeColor = System.Drawing.Color.Black
        Me.lblAllFilesCount.Location = New System.Drawing.Point(201, 28)
        Me.lblAllFilesCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllFilesCount.Name = "lblAllFilesCount"
        Me.lblAllFilesCount.Size = New System.Drawing.Size(100, 31)
        Me.lblAllFilesCount.TabIndex = 19
        Me.lblAllFilesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdShowInvalidList
        '
        Me.cmdShowInvalidList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowInvalidList.Location = New System.Drawing.Point(20, 141)
        Me.cmdShowInvalidList.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShowInvalidList.Name = "cmdShowInvalidList"
        Me.cmdShowInvalidList.Size = New System.Drawing.Size(174, 35)
        Me.cmdShowInvalidList.TabIndex = 18
        Me.cmdShowInvalidList.Text = "List of No Exif Date Files"
        Me.cmdShowInvalidList.UseVisualStyleBackColor = True
        Me.cmdShowInvalidList.Visible = False
        '
        'cmdShowList
        '
        Me.cmdShowList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowList.Location = New System.Drawing.Point(20, 102)
        Me.cmdShowList.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShowList.Name = "cmdShowList"
        Me.cmdShowList.Size = New System.Drawing.Size(174, 35)
        Me.cmdShowList.TabIndex = 17
        Me.cmdShowList.Text = "List of Valid Exif Date Files"
        Me.cmdShowList.UseVisualStyleBackColor = True
        Me.cmdShowList.Visible = False
        '
        'pnlShowWhenRecursing
        '
        Me.pnlShowWhenRecursing.Controls.Add(Me.cmdCancel)
        Me.pnlShowWhenRecursing.Controls.Add(Me.lblCurrentExifDir)
        Me.pnlShowWhenRecursing.Controls.Add(Me.Label3)
        Me.pnlShowWhenRecursing.Location = New System.Drawing.Point(20, 184)
        Me.pnlShowWhenRecursing.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlShowWhenRecursing.Name = "pnlShowWhenRecursing"
        Me.pnlShowWhenRecursing.Size = New System.Drawing.Size(675, 138)
        Me.pnlShowWhenRecursing.TabIndex = 15
        Me.pnlShowWhenRecursing.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 79)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(130, 35)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblCurrentExifDir
        '
        Me.lblCurrentExifDir.BackColor = System.Drawing.Color.White
        Me.lblCurrentExifDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentExifDir.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentExifDir.Location = New System.Drawing.Point(12, 38)
        Me.lblCurrentExifDir.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCurrentExifDir.Name = "lblCurrentExifDir"
        Me.lblCurrentExifDir.Size = New System.Drawing.Size(662, 31)
        Me.lblCurrentExifDir.TabIndex = 9
        Me.lblCurrentExifDir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 9)
        Me.Label3.Margin = New System.Windows.Forms.Padding(15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Finding Files With Exif Data in:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(306, 105)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(388, 31)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Have Valid Date Created in File's Internal Exif Data"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(306, 66)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(388, 31)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Contain EXIF Information of Some Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllImageCnt
        '
        Me.lblAllImageCnt.BackColor = System.Drawing.Color.White
        Me.lblAllImageCnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAllImageCnt.ForeColor = System.Drawing.Color.Black
        Me.lblAllImageCnt.Location = New System.Drawing.Point(202, 66)
        Me.lblAllImageCnt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllImageCnt.Name = "lblAllImageCnt"
        Me.lblAllImageCnt.Size = New System.Drawing.Size(100, 31)
        Me.lblAllImageCnt.TabIndex = 12
        Me.lblAllImageCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExifImageCnt
        '
        Me.lblExifImageCnt.BackColor = System.Drawing.Color.White
        Me.lblExifImageCnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExifImageCnt.ForeColor = System.Drawing.Color.Black
        Me.lblExifImageCnt.Location = New System.Drawing.Point(202, 105)
        Me.lblExifImageCnt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExifImageCnt.Name = "lblExifImageCnt"
        Me.lblExifImageCnt.Size = New System.Drawing.Size(100, 31)
        Me.lblExifImageCnt.TabIndex = 10
        Me.lblExifImageCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdFindPhotos
        '
        Me.cmdFindPhotos.Location = New System.Drawing.Point(20, 26)
        Me.cmdFindPhotos.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFindPhotos.Name = "cmdFindPhotos"
        Me.cmdFindPhotos.Size = New System.Drawing.Size(174, 35)
        Me.cmdFindPhotos.TabIndex = 2
        Me.cmdFindPhotos.Text = "Find Photos"
        Me.cmdFindPhotos.UseVisualStyleBackColor = True
        '
        'picSearching
        '
        Me.picSearching.Image = My.Resources.Resources.ajaxloaderbar
        Me.picSearching.Location = New System.Drawing.Point(20, 35)
        Me.picSearching.Margin = New System.Windows.Forms.Padding(4)
        Me.picSearching.Name = "picSearching"
        Me.picSearching.Size = New System.Drawing.Size(128, 15)
        Me.picSearching.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSearching.TabIndex = 16
        Me.picSearching.TabStop = False
        Me.picSearching.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdShellToSummaryCsv)
        Me.GroupBox2.Controls.Add(Me.txtOutputDir)
        Me.GroupBox2.Controls.Add(Me.cmdBrowseOutput)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(18, 179)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(694, 130)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 2: Set Destination Folder Under Which Date Sorted Folders Will Be Made: "
        '
        'cmdShellToSummaryCsv
        '
        Me.cmdShellToSummaryCsv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShellToSummaryCsv.Location = New System.Drawing.Point(388, 74)
        Me.cmdShellToSummaryCsv.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShellToSummaryCsv.Name = "cmdShellToSummaryCsv"
        Me.cmdShellToSummaryCsv.Size = New System.Drawing.Size(292, 35)
        Me.cmdShellToSummaryCsv.TabIndex = 18
        Me.cmdShellToSummaryCsv.Text = "Click to see Ext and Model report in Excel"
        Me.cmdShellToSummaryCsv.UseVisualStyleBackColor = True
        Me.cmdShellToSummaryCsv.Visible = False
        '
        'txtOutputDir
        '
        Me.txtOutputDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutputDir.Location = New System.Drawing.Point(20, 30)
        Me.txtOutputDir.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutputDir.Name = "txtOutputDir"
        Me.txtOutputDir.Size = New System.Drawing.Size(666, 26)
        Me.txtOutputDir.TabIndex = 1
        Me.txtOutputDir.Text = "C:\"
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(20, 74)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(332, 35)
        Me.cmdBrowseOutput.TabIndex = 2
        Me.cmdBrowseOutput.Text = "Click Here to Choose Output Folder"
        Me.cmdBrowseOutput.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmdCountExt)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.chkIncludeSubfolders)
        Me.GroupBox1.Controls.Add(Me.txtInputDir)
        Me.GroupBox1.Controls.Add(Me.cmdBrowseInput)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(18, 32)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(694, 170)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 1: Choose Folder with Photos to Process: "
        '
        'cmdCountExt
        '
        Me.cmdCountExt.Location = New System.Drawing.Point(415, 114)
        Me.cmdCountExt.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCountExt.Name = "cmdCountExt"
        Me.cmdCountExt.Size = New System.Drawing.Size(265, 29)
        Me.cmdCountExt.TabIndex = 21
        Me.cmdCountExt.Text = "Count Type and Number of Ext"
        Me.cmdCountExt.UseVisualStyleBackColor = True
        Me.cmdCountExt.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(591, 76)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(42, 29)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "XX"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'chkIncludeSubfolders
        '
        Me.chkIncludeSubfolders.AutoSize = True
        Me.chkIncludeSubfolders.Checked = True
        Me.chkIncludeSubfolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeSubfolders.Location = New System.Drawing.Point(401, 81)
        Me.chkIncludeSubfolders.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIncludeSubfolders.Name = "chkIncludeSubfolders"
        Me.chkIncludeSubfolders.Size = New System.Drawing.Size(179, 24)
        Me.chkIncludeSubfolders.TabIndex = 3
        Me.chkIncludeSubfolders.Text = "Include Sub Folders"
        Me.chkIncludeSubfolders.UseVisualStyleBackColor = True
        '
        'txtInputDir
        '
        Me.txtInputDir.Location = New System.Drawing.Point(20, 36)
        Me.txtInputDir.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInputDir.Name = "txtInputDir"
        Me.txtInputDir.Size = New System.Drawing.Size(666, 26)
        Me.txtInputDir.TabIndex = 1
        Me.txtInputDir.Text = "C:\"
        '
        'cmdBrowseInput
        '
        Me.cmdBrowseInput.Location = New System.Drawing.Point(20, 76)
        Me.cmdBrowseInput.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBrowseInput.Name = "cmdBrowseInput"
        Me.cmdBrowseInput.Size = New System.Drawing.Size(354, 35)
        Me.cmdBrowseInput.TabIndex = 2
        Me.cmdBrowseInput.Text = "Click Here to Choose Folder to Search"
        Me.cmdBrowseInput.UseVisualStyleBackColor = True
        '
        'flpOptions
        '
        Me.flpOptions.BackColor = System.Drawing.Color.Transparent
        Me.flpOptions.Controls.Add(Me.GroupBox5)
        Me.flpOptions.Controls.Add(Me.GroupBox7)
        Me.flpOptions.Controls.Add(Me.GroupBox6)
        Me.flpOptions.Controls.Add(Me.GroupBox8)
        Me.flpOptions.Controls.Add(Me.TabControl1)
        Me.flpOptions.Controls.Add(Me.LinkLabel2)
        Me.flpOptions.Controls.Add(Me.LinkLabel1)
        Me.flpOptions.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpOptions.Location = New System.Drawing.Point(0, 0)
        Me.flpOptions.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        Me.flpOptions.Name = "flpOptions"
        Me.flpOptions.Padding = New System.Windows.Forms.Padding(5, 30, 0, 0)
        Me.flpOptions.Size = New System.Drawing.Size(480, 821)
        Me.flpOptions.TabIndex = 2
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.cboStructure)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 34)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(464, 65)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Output Folder Structure:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(408, 28)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 23)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Help?"
        '
        'cboStructure
        '
        Me.cboStructure.BackColor = System.Drawing.Color.White
        Me.cboStructure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStructure.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboStructure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStructure.FormattingEnabled = True
        Me.cboStructure.Location = New System.Drawing.Point(15, 25)
        Me.cboStructure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Me.cboStructure.MaxDropDownItems = 50
        Me.cboStructure.Name = "cboStructure"
        Me.cboStructure.Size = New System.Drawing.Size(384, 26)
        Me.cboStructure.TabIndex = 17
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Panel6)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 103)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(464, 70)
        Me.GroupBox7.TabIndex = 24
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Files Are Duplicates If:"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rbStrict)
        Me.Panel6.Controls.Add(Me.rbByFilename)
        Me.Panel6.Location = New System.Drawing.Point(9, 22)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(302, 41)
        Me.Panel6.TabIndex = 25
        '
        'rbStrict
        '
        Me.rbStrict.AutoSize = True
        Me.rbStrict.Checked = True
        Me.rbStrict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbStrict.Location = New System.Drawing.Point(15, 22)
        Me.rbStrict.Margin = New System.Windows.Forms.Padding(4)
        Me.rbStrict.Name = "rbStrict"
        Me.rbStrict.Size = New System.Drawing.Size(264, 21)
        Me.rbStrict.TabIndex = 1
        Me.rbStrict.TabStop = True
        Me.rbStrict.Text = "All Exif and Exact File Contents Match"
        Me.rbStrict.UseVisualStyleBackColor = True
        '
        'rbByFilename
        '
        Me.rbByFilename.AutoSize = True
        Me.rbByFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByFilename.Location = New System.Drawing.Point(15, 0)
        Me.rbByFilename.Margin = New System.Windows.Forms.Padding(4, 0, 0, 4)
        Me.rbByFilename.Name = "rbByFilename"
        Me.rbByFilename.Size = New System.Drawing.Size(141, 21)
        Me.rbByFilename.TabIndex = 0
        Me.rbByFilename.Text = "File Names Match"
        Me.rbByFilename.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(404, 18)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 23)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Help?"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.lblDuplicatesTo)
        Me.GroupBox6.Controls.Add(Me.cmdChooseDuplicatesFolder)
        Me.GroupBox6.Controls.Add(Me.txtSendDuplicatesHere)
        Me.GroupBox6.Controls.Add(Me.cboCollisionAction)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(9, 185)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 8, 4, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(464, 98)
        Me.GroupBox6.TabIndex = 23
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "If File to be Moved/Copied exists in the destination folder:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(408, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 23)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Help?"
        '
        'lblDuplicatesTo
        '
        Me.lblDuplicatesTo.AutoSize = True
        Me.lblDuplicatesTo.Location = New System.Drawing.Point(11, 64)
        Me.lblDuplicatesTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDuplicatesTo.Name = "lblDuplicatesTo"
        Me.lblDuplicatesTo.Size = New System.Drawing.Size(103, 18)
        Me.lblDuplicatesTo.TabIndex = 20
        Me.lblDuplicatesTo.Text = "Duplicates To:"
        Me.lblDuplicatesTo.Visible = False
        '
        'cmdChooseDuplicatesFolder
        '
        Me.cmdChooseDuplicatesFolder.Location = New System.Drawing.Point(408, 55)
        Me.cmdChooseDuplicatesFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdChooseDuplicatesFolder.Name = "cmdChooseDuplicatesFolder"
        Me.cmdChooseDuplicatesFolder.Size = New System.Drawing.Size(40, 35)
        Me.cmdChooseDuplicatesFolder.TabIndex = 19
        Me.cmdChooseDuplicatesFolder.Text = ">"
        Me.cmdChooseDuplicatesFolder.UseVisualStyleBackColor = True
        Me.cmdChooseDuplicatesFolder.Visible = False
        '
        'txtSendDuplicatesHere
        '
        Me.txtSendDuplicatesHere.Location = New System.Drawing.Point(119, 60)
        Me.txtSendDuplicatesHere.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSendDuplicatesHere.Name = "txtSendDuplicatesHere"
        Me.txtSendDuplicatesHere.Size = New System.Drawing.Size(280, 24)
        Me.txtSendDuplicatesHere.TabIndex = 18
        Me.txtSendDuplicatesHere.Text = "C:\"
        Me.txtSendDuplicatesHere.Visible = False
        '
        'cboCollisionAction
        '
        Me.cboCollisionAction.BackColor = System.Drawing.Color.White
        Me.cboCollisionAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCollisionAction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCollisionAction.FormattingEnabled = True
        Me.cboCollisionAction.Location = New System.Drawing.Point(12, 25)
        Me.cboCollisionAction.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCollisionAction.MaxDropDownItems = 20
        Me.cboCollisionAction.Name = "cboCollisionAction"
        Me.cboCollisionAction.Size = New System.Drawing.Size(386, 26)
        Me.cboCollisionAction.TabIndex = 17
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.txtNoExif)
        Me.GroupBox8.Controls.Add(Me.chkUseFileDate)
        Me.GroupBox8.Controls.Add(Me.chkUseAlternateFolder)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 287)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(464, 112)
        Me.GroupBox8.TabIndex = 25
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Option for Files with No Exif Date Created:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(408, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 23)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Help?"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(408, 72)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 35)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtNoExif
        '
        Me.txtNoExif.Location = New System.Drawing.Point(45, 78)
        Me.txtNoExif.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNoExif.Name = "txtNoExif"
        Me.txtNoExif.Size = New System.Drawing.Size(354, 24)
        Me.txtNoExif.TabIndex = 12
        Me.txtNoExif.Text = "C:\"
        '
        'chkUseFileDate
        '
        Me.chkUseFileDate.BackColor = System.Drawing.Color.Transparent
        Me.chkUseFileDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseFileDate.Location = New System.Drawing.Point(9, 25)
        Me.chkUseFileDate.Margin = New System.Windows.Forms.Padding(25, 4, 4, 4)
        Me.chkUseFileDate.Name = "chkUseFileDate"
        Me.chkUseFileDate.Padding = New System.Windows.Forms.Padding(12, 0, 0, 0)
        Me.chkUseFileDate.Size = New System.Drawing.Size(391, 26)
        Me.chkUseFileDate.TabIndex = 11
        Me.chkUseFileDate.Text = "Use File Date to Move or Copy to Structured Folders"
        Me.chkUseFileDate.UseVisualStyleBackColor = False
        '
        'chkUseAlternateFolder
        '
        Me.chkUseAlternateFolder.BackColor = System.Drawing.Color.Transparent
        Me.chkUseAlternateFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseAlternateFolder.Location = New System.Drawing.Point(9, 48)
        Me.chkUseAlternateFolder.Margin = New System.Windows.Forms.Padding(25, 4, 4, 4)
        Me.chkUseAlternateFolder.Name = "chkUseAlternateFolder"
        Me.chkUseAlternateFolder.Padding = New System.Windows.Forms.Padding(12, 4, 4, 0)
        Me.chkUseAlternateFolder.Size = New System.Drawing.Size(391, 29)
        Me.chkUseAlternateFolder.TabIndex = 10
        Me.chkUseAlternateFolder.Text = "Copy or Move to This Folder:"
        Me.chkUseAlternateFolder.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(9, 403)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(464, 348)
        Me.TabControl1.TabIndex = 22
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.lblCountingTypes)
        Me.TabPage1.Controls.Add(Me.cmdCheckExt)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(456, 317)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "File Types"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbExtNoDate)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(230, 35)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(212, 231)
        Me.Panel3.TabIndex = 17
        '
        'lbExtNoDate
        '
        Me.lbExtNoDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbExtNoDate.CheckOnClick = True
        Me.lbExtNoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExtNoDate.FormattingEnabled = True
        Me.lbExtNoDate.Location = New System.Drawing.Point(4, 25)
        Me.lbExtNoDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lbExtNoDate.Name = "lbExtNoDate"
        Me.lbExtNoDate.Size = New System.Drawing.Size(186, 190)
        Me.lbExtNoDate.Sorted = True
        Me.lbExtNoDate.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(187, 21)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Files Without Valid Exif Dates:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbExt)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(10, 35)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(212, 231)
        Me.Panel2.TabIndex = 16
        '
        'lbExt
        '
        Me.lbExt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbExt.CheckOnClick = True
        Me.lbExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExt.FormattingEnabled = True
        Me.lbExt.Location = New System.Drawing.Point(4, 25)
        Me.lbExt.Margin = New System.Windows.Forms.Padding(4)
        Me.lbExt.Name = "lbExt"
        Me.lbExt.Size = New System.Drawing.Size(186, 190)
        Me.lbExt.Sorted = True
        Me.lbExt.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(166, 21)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Files With Valid Exif Dates:"
        '
        'lblCountingTypes
        '
        Me.lblCountingTypes.AutoSize = True
        Me.lblCountingTypes.Location = New System.Drawing.Point(160, 276)
        Me.lblCountingTypes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCountingTypes.Name = "lblCountingTypes"
        Me.lblCountingTypes.Size = New System.Drawing.Size(111, 18)
        Me.lblCountingTypes.TabIndex = 13
        Me.lblCountingTypes.Text = "Counting Types"
        Me.lblCountingTypes.Visible = False
        '
        'cmdCheckExt
        '
        Me.cmdCheckExt.AutoSize = True
        Me.cmdCheckExt.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmdCheckExt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCheckExt.ForeColor = System.Drawing.Color.White
        Me.cmdCheckExt.Location = New System.Drawing.Point(10, 270)
        Me.cmdCheckExt.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCheckExt.Name = "cmdCheckExt"
        Me.cmdCheckExt.Size = New System.Drawing.Size(122, 38)
        Me.cmdCheckExt.TabIndex = 11
        Me.cmdCheckExt.Text = "Uncheck All"
        Me.cmdCheckExt.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(187, 21)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Copy or Move These Files:"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.cmdCheckModel)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(456, 317)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Camera Models"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.lbModelNoDate)
        Me.Panel5.Location = New System.Drawing.Point(230, 35)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(212, 231)
        Me.Panel5.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(187, 21)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Files Without Valid Exif Dates:"
        '
        'lbModelNoDate
        '
        Me.lbModelNoDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbModelNoDate.CheckOnClick = True
        Me.lbModelNoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbModelNoDate.FormattingEnabled = True
        Me.lbModelNoDate.Location = New System.Drawing.Point(4, 25)
        Me.lbModelNoDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lbModelNoDate.Name = "lbModelNoDate"
        Me.lbModelNoDate.Size = New System.Drawing.Size(195, 190)
        Me.lbModelNoDate.Sorted = True
        Me.lbModelNoDate.TabIndex = 14
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.lbModel)
        Me.Panel4.Location = New System.Drawing.Point(10, 35)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(212, 231)
        Me.Panel4.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(166, 21)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Files With Valid Exif Dates:"
        '
        'lbModel
        '
        Me.lbModel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbModel.CheckOnClick = True
        Me.lbModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbModel.FormattingEnabled = True
        Me.lbModel.Location = New System.Drawing.Point(4, 25)
        Me.lbModel.Margin = New System.Windows.Forms.Padding(4)
        Me.lbModel.Name = "lbModel"
        Me.lbModel.Size = New System.Drawing.Size(205, 190)
        Me.lbModel.Sorted = True
        Me.lbModel.TabIndex = 11
        '
        'cmdCheckModel
        '
        Me.cmdCheckModel.AutoSize = True
        Me.cmdCheckModel.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmdCheckModel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCheckModel.ForeColor = System.Drawing.Color.White
        Me.cmdCheckModel.Location = New System.Drawing.Point(10, 270)
        Me.cmdCheckModel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCheckModel.Name = "cmdCheckModel"
        Me.cmdCheckModel.Size = New System.Drawing.Size(122, 38)
        Me.cmdCheckModel.TabIndex = 12
        Me.cmdCheckModel.Text = "Uncheck All"
        Me.cmdCheckModel.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 4)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(263, 21)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Copy or Move These Camera Models:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkAllowFolderDescription)
        Me.TabPage3.Controls.Add(Me.chkNoSeparator)
        Me.TabPage3.Controls.Add(Me.chkDoNotCreateDuplicatesOfDuplicates)
        Me.TabPage3.Controls.Add(Me.chkUseDashes)
        Me.TabPage3.Controls.Add(Me.pbxTest)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(456, 317)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Other Options"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkAllowFolderDescription
        '
        Me.chkAllowFolderDescription.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowFolderDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllowFolderDescription.Location = New System.Drawing.Point(8, 226)
        Me.chkAllowFolderDescription.Margin = New System.Windows.Forms.Padding(25, 0, 4, 4)
        Me.chkAllowFolderDescription.Name = "chkAllowFolderDescription"
        Me.chkAllowFolderDescription.Padding = New System.Windows.Forms.Padding(12, 4, 4, 4)
        Me.chkAllowFolderDescription.Size = New System.Drawing.Size(372, 26)
        Me.chkAllowFolderDescription.TabIndex = 14
        Me.chkAllowFolderDescription.Text = "Allow Folder Description"
        Me.chkAllowFolderDescription.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkAllowFolderDescription.UseVisualStyleBackColor = False
        Me.chkAllowFolderDescription.Visible = False
        '
        'chkNoSeparator
        '
        Me.chkNoSeparator.BackColor = System.Drawing.Color.Transparent
        Me.chkNoSeparator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoSeparator.Location = New System.Drawing.Point(4, 44)
        Me.chkNoSeparator.Margin = New System.Windows.Forms.Padding(25, 0, 4, 4)
        Me.chkNoSeparator.Name = "chkNoSeparator"
        Me.chkNoSeparator.Padding = New System.Windows.Forms.Padding(12, 4, 4, 4)
        Me.chkNoSeparator.Size = New System.Drawing.Size(372, 26)
        Me.chkNoSeparator.TabIndex = 13
        Me.chkNoSeparator.Text = "No Separator. Do not use Dashes or Underscores"
        Me.chkNoSeparator.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkNoSeparator.UseVisualStyleBackColor = False
        '
        'chkDoNotCreateDuplicatesOfDuplicates
        '
        Me.chkDoNotCreateDuplicatesOfDuplicates.BackColor = System.Drawing.Color.Transparent
        Me.chkDoNotCreateDuplicatesOfDuplicates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNotCreateDuplicatesOfDuplicates.Location = New System.Drawing.Point(4, 74)
        Me.chkDoNotCreateDuplicatesOfDuplicates.Margin = New System.Windows.Forms.Padding(25, 0, 4, 4)
        Me.chkDoNotCreateDuplicatesOfDuplicates.Name = "chkDoNotCreateDuplicatesOfDuplicates"
        Me.chkDoNotCreateDuplicatesOfDuplicates.Padding = New System.Windows.Forms.Padding(12, 4, 4, 4)
        Me.chkDoNotCreateDuplicatesOfDuplicates.Size = New System.Drawing.Size(332, 45)
        Me.chkDoNotCreateDuplicatesOfDuplicates.TabIndex = 12
        Me.chkDoNotCreateDuplicatesOfDuplicates.Text = "Do Not Create Additional Duplicate Copies of ByteByByte Duplicate Files"
        Me.chkDoNotCreateDuplicatesOfDuplicates.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDoNotCreateDuplicatesOfDuplicates.UseVisualStyleBackColor = False
        Me.chkDoNotCreateDuplicatesOfDuplicates.Visible = False
        '
        'chkUseDashes
        '
        Me.chkUseDashes.BackColor = System.Drawing.Color.Transparent
        Me.chkUseDashes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseDashes.Location = New System.Drawing.Point(4, 11)
        Me.chkUseDashes.Margin = New System.Windows.Forms.Padding(25, 0, 4, 4)
        Me.chkUseDashes.Name = "chkUseDashes"
        Me.chkUseDashes.Padding = New System.Windows.Forms.Padding(12, 4, 4, 4)
        Me.chkUseDashes.Size = New System.Drawing.Size(372, 26)
        Me.chkUseDashes.TabIndex = 10
        Me.chkUseDashes.Text = "Use Dashes, Not Underscores, In Folder Names"
        Me.chkUseDashes.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUseDashes.UseVisualStyleBackColor = False
        '
        'pbxTest
        '
        Me.pbxTest.Location = New System.Drawing.Point(10, 156)
        Me.pbxTest.Margin = New System.Windows.Forms.Padding(4)
        Me.pbxTest.Name = "pbxTest"
        Me.pbxTest.Size = New System.Drawing.Size(50, 31)
        Me.pbxTest.TabIndex = 11
        Me.pbxTest.TabStop = False
        Me.pbxTest.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(9, 751)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LinkLabel2.Size = New System.Drawing.Size(372, 18)
        Me.LinkLabel2.TabIndex = 26
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "* Enable All Options with PhotoMove 2 Pro - $8.99 US "
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(19, 769)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(14, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LinkLabel1.Size = New System.Drawing.Size(151, 18)
        Me.LinkLabel1.TabIndex = 27
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here for details."
        '
        'fbdInput
        '
        Me.fbdInput.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.fbdInput.ShowNewFolderButton = False
        '
        'fbdOutput
        '
        Me.fbdOutput.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'frmPhotoMove
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1252, 826)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmPhotoMove"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlShowWhenRecursing.ResumeLayout(False)
        Me.pnlShowWhenRecursing.PerformLayout()
        CType(Me.picSearching, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.flpOptions.ResumeLayout(False)
        Me.flpOptions.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.pbxTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
