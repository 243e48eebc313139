<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdClear As System.Windows.Forms.Button
	Public WithEvents txtBaseFolder As System.Windows.Forms.TextBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblTitleName As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents txtExtractDir As System.Windows.Forms.TextBox
	Public WithEvents cmdExtract As System.Windows.Forms.Button
	Public WithEvents lstProgress As System.Windows.Forms.ListBox
	Public WithEvents chkEncrypt As System.Windows.Forms.CheckBox
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents txtComment As System.Windows.Forms.TextBox
	Public WithEvents txtDestinationZipFile As System.Windows.Forms.TextBox
	Public WithEvents cmdZipFiles As System.Windows.Forms.Button
	Public WithEvents txtFolderToZip As System.Windows.Forms.TextBox
	Public WithEvents cmdZipFolder As System.Windows.Forms.Button
	Public dlgFilesOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents cmdAddFiles As System.Windows.Forms.Button
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdClear = New System.Windows.Forms.Button
        Me.txtBaseFolder = New System.Windows.Forms.TextBox
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblTitleName = New System.Windows.Forms.Label
        Me.txtExtractDir = New System.Windows.Forms.TextBox
        Me.cmdExtract = New System.Windows.Forms.Button
        Me.lstProgress = New System.Windows.Forms.ListBox
        Me.chkEncrypt = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.txtDestinationZipFile = New System.Windows.Forms.TextBox
        Me.cmdZipFiles = New System.Windows.Forms.Button
        Me.txtFolderToZip = New System.Windows.Forms.TextBox
        Me.cmdZipFolder = New System.Windows.Forms.Button
        Me.dlgFilesOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmdAddFiles = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'frmMain
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "ZIP Component ActiveX Sample"
        Me.ClientSize = New System.Drawing.Size(567, 628)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmMain"
        '
        'cmdClear
        '
        Me.cmdClear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdClear.Text = "Clear Files"
        Me.cmdClear.Size = New System.Drawing.Size(97, 25)
        Me.cmdClear.Location = New System.Drawing.Point(448, 200)
        Me.cmdClear.TabIndex = 21
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.CausesValidation = True
        Me.cmdClear.Enabled = True
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.TabStop = True
        Me.cmdClear.Name = "cmdClear"
        '
        'txtBaseFolder
        '
        Me.txtBaseFolder.AutoSize = False
        Me.txtBaseFolder.Size = New System.Drawing.Size(425, 25)
        Me.txtBaseFolder.Location = New System.Drawing.Point(16, 296)
        Me.txtBaseFolder.TabIndex = 19
        Me.txtBaseFolder.AcceptsReturn = True
        Me.txtBaseFolder.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtBaseFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txtBaseFolder.CausesValidation = True
        Me.txtBaseFolder.Enabled = True
        Me.txtBaseFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseFolder.HideSelection = True
        Me.txtBaseFolder.ReadOnly = False
        Me.txtBaseFolder.MaxLength = 0
        Me.txtBaseFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseFolder.MultiLine = False
        Me.txtBaseFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseFolder.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtBaseFolder.TabStop = True
        Me.txtBaseFolder.Visible = True
        Me.txtBaseFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtBaseFolder.Name = "txtBaseFolder"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.InactiveBorder
        Me.Picture1.Size = New System.Drawing.Size(657, 41)
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.TabIndex = 15
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.None
        Me.Picture1.CausesValidation = True
        Me.Picture1.Enabled = True
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.TabStop = True
        Me.Picture1.Visible = True
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Name = "Picture1"
        '
        'lblTitle
        '
        Me.lblTitle.Text = "Creat and Extract zip files."
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Size = New System.Drawing.Size(128, 13)
        Me.lblTitle.Location = New System.Drawing.Point(176, 11)
        Me.lblTitle.TabIndex = 17
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Enabled = True
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.UseMnemonic = True
        Me.lblTitle.Visible = True
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTitle.Name = "lblTitle"
        '
        'lblTitleName
        '
        Me.lblTitleName.Text = "ZIP Component AX"
        Me.lblTitleName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitleName.ForeColor = System.Drawing.Color.White
        Me.lblTitleName.Size = New System.Drawing.Size(154, 19)
        Me.lblTitleName.Location = New System.Drawing.Point(8, 8)
        Me.lblTitleName.TabIndex = 16
        Me.lblTitleName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitleName.Enabled = True
        Me.lblTitleName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitleName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitleName.UseMnemonic = True
        Me.lblTitleName.Visible = True
        Me.lblTitleName.AutoSize = True
        Me.lblTitleName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTitleName.Name = "lblTitleName"
        '
        'txtExtractDir
        '
        Me.txtExtractDir.AutoSize = False
        Me.txtExtractDir.Size = New System.Drawing.Size(465, 25)
        Me.txtExtractDir.Location = New System.Drawing.Point(16, 584)
        Me.txtExtractDir.TabIndex = 13
        Me.txtExtractDir.AcceptsReturn = True
        Me.txtExtractDir.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtExtractDir.BackColor = System.Drawing.SystemColors.Window
        Me.txtExtractDir.CausesValidation = True
        Me.txtExtractDir.Enabled = True
        Me.txtExtractDir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExtractDir.HideSelection = True
        Me.txtExtractDir.ReadOnly = False
        Me.txtExtractDir.MaxLength = 0
        Me.txtExtractDir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExtractDir.MultiLine = False
        Me.txtExtractDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExtractDir.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtExtractDir.TabStop = True
        Me.txtExtractDir.Visible = True
        Me.txtExtractDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtExtractDir.Name = "txtExtractDir"
        '
        'cmdExtract
        '
        Me.cmdExtract.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdExtract.Text = "Extract"
        Me.cmdExtract.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdExtract.Size = New System.Drawing.Size(57, 25)
        Me.cmdExtract.Location = New System.Drawing.Point(488, 584)
        Me.cmdExtract.TabIndex = 12
        Me.cmdExtract.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExtract.CausesValidation = True
        Me.cmdExtract.Enabled = True
        Me.cmdExtract.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExtract.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExtract.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExtract.TabStop = True
        Me.cmdExtract.Name = "cmdExtract"
        '
        'lstProgress
        '
        Me.lstProgress.Size = New System.Drawing.Size(529, 85)
        Me.lstProgress.Location = New System.Drawing.Point(16, 472)
        Me.lstProgress.TabIndex = 11
        Me.lstProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstProgress.BackColor = System.Drawing.SystemColors.Window
        Me.lstProgress.CausesValidation = True
        Me.lstProgress.Enabled = True
        Me.lstProgress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstProgress.IntegralHeight = True
        Me.lstProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstProgress.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstProgress.Sorted = False
        Me.lstProgress.TabStop = True
        Me.lstProgress.Visible = True
        Me.lstProgress.MultiColumn = False
        Me.lstProgress.Name = "lstProgress"
        '
        'chkEncrypt
        '
        Me.chkEncrypt.Text = "En&crypt"
        Me.chkEncrypt.Size = New System.Drawing.Size(137, 13)
        Me.chkEncrypt.Location = New System.Drawing.Point(448, 112)
        Me.chkEncrypt.TabIndex = 9
        Me.chkEncrypt.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkEncrypt.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkEncrypt.BackColor = System.Drawing.SystemColors.Control
        Me.chkEncrypt.CausesValidation = True
        Me.chkEncrypt.Enabled = True
        Me.chkEncrypt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEncrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEncrypt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEncrypt.Appearance = System.Windows.Forms.Appearance.Normal
        Me.chkEncrypt.TabStop = True
        Me.chkEncrypt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.chkEncrypt.Visible = True
        Me.chkEncrypt.Name = "chkEncrypt"
        '
        'txtPassword
        '
        Me.txtPassword.AutoSize = False
        Me.txtPassword.Size = New System.Drawing.Size(97, 25)
        Me.txtPassword.Location = New System.Drawing.Point(448, 128)
        Me.txtPassword.TabIndex = 7
        Me.txtPassword.Text = "Password"
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.CausesValidation = True
        Me.txtPassword.Enabled = True
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.HideSelection = True
        Me.txtPassword.ReadOnly = False
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.MultiLine = False
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPassword.TabStop = True
        Me.txtPassword.Visible = True
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPassword.Name = "txtPassword"
        '
        'txtComment
        '
        Me.txtComment.AutoSize = False
        Me.txtComment.Size = New System.Drawing.Size(425, 25)
        Me.txtComment.Location = New System.Drawing.Point(16, 128)
        Me.txtComment.TabIndex = 6
        Me.txtComment.Text = "This is a comment test."
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.CausesValidation = True
        Me.txtComment.Enabled = True
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.HideSelection = True
        Me.txtComment.ReadOnly = False
        Me.txtComment.MaxLength = 0
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment.MultiLine = False
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtComment.TabStop = True
        Me.txtComment.Visible = True
        Me.txtComment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtComment.Name = "txtComment"
        '
        'txtDestinationZipFile
        '
        Me.txtDestinationZipFile.AutoSize = False
        Me.txtDestinationZipFile.Size = New System.Drawing.Size(529, 25)
        Me.txtDestinationZipFile.Location = New System.Drawing.Point(16, 72)
        Me.txtDestinationZipFile.ReadOnly = True
        Me.txtDestinationZipFile.TabIndex = 5
        Me.txtDestinationZipFile.AcceptsReturn = True
        Me.txtDestinationZipFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDestinationZipFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestinationZipFile.CausesValidation = True
        Me.txtDestinationZipFile.Enabled = True
        Me.txtDestinationZipFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDestinationZipFile.HideSelection = True
        Me.txtDestinationZipFile.MaxLength = 0
        Me.txtDestinationZipFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDestinationZipFile.MultiLine = False
        Me.txtDestinationZipFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDestinationZipFile.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDestinationZipFile.TabStop = True
        Me.txtDestinationZipFile.Visible = True
        Me.txtDestinationZipFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDestinationZipFile.Name = "txtDestinationZipFile"
        '
        'cmdZipFiles
        '
        Me.cmdZipFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdZipFiles.Text = "Zip Files"
        Me.cmdZipFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdZipFiles.Size = New System.Drawing.Size(97, 25)
        Me.cmdZipFiles.Location = New System.Drawing.Point(16, 328)
        Me.cmdZipFiles.TabIndex = 4
        Me.cmdZipFiles.BackColor = System.Drawing.SystemColors.Control
        Me.cmdZipFiles.CausesValidation = True
        Me.cmdZipFiles.Enabled = True
        Me.cmdZipFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdZipFiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdZipFiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdZipFiles.TabStop = True
        Me.cmdZipFiles.Name = "cmdZipFiles"
        '
        'txtFolderToZip
        '
        Me.txtFolderToZip.AutoSize = False
        Me.txtFolderToZip.Size = New System.Drawing.Size(529, 25)
        Me.txtFolderToZip.Location = New System.Drawing.Point(16, 384)
        Me.txtFolderToZip.TabIndex = 3
        Me.txtFolderToZip.AcceptsReturn = True
        Me.txtFolderToZip.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFolderToZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtFolderToZip.CausesValidation = True
        Me.txtFolderToZip.Enabled = True
        Me.txtFolderToZip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFolderToZip.HideSelection = True
        Me.txtFolderToZip.ReadOnly = False
        Me.txtFolderToZip.MaxLength = 0
        Me.txtFolderToZip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFolderToZip.MultiLine = False
        Me.txtFolderToZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFolderToZip.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFolderToZip.TabStop = True
        Me.txtFolderToZip.Visible = True
        Me.txtFolderToZip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFolderToZip.Name = "txtFolderToZip"
        '
        'cmdZipFolder
        '
        Me.cmdZipFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdZipFolder.Text = "Zip Folder"
        Me.cmdZipFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdZipFolder.Size = New System.Drawing.Size(97, 25)
        Me.cmdZipFolder.Location = New System.Drawing.Point(16, 416)
        Me.cmdZipFolder.TabIndex = 2
        Me.cmdZipFolder.BackColor = System.Drawing.SystemColors.Control
        Me.cmdZipFolder.CausesValidation = True
        Me.cmdZipFolder.Enabled = True
        Me.cmdZipFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdZipFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdZipFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdZipFolder.TabStop = True
        Me.cmdZipFolder.Name = "cmdZipFolder"
        '
        'cmdAddFiles
        '
        Me.cmdAddFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAddFiles.Text = "Add Files"
        Me.cmdAddFiles.Size = New System.Drawing.Size(97, 25)
        Me.cmdAddFiles.Location = New System.Drawing.Point(448, 168)
        Me.cmdAddFiles.TabIndex = 1
        Me.cmdAddFiles.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddFiles.CausesValidation = True
        Me.cmdAddFiles.Enabled = True
        Me.cmdAddFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddFiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddFiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddFiles.TabStop = True
        Me.cmdAddFiles.Name = "cmdAddFiles"
        '
        'List1
        '
        Me.List1.Size = New System.Drawing.Size(425, 111)
        Me.List1.Location = New System.Drawing.Point(16, 168)
        Me.List1.TabIndex = 0
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.CausesValidation = True
        Me.List1.Enabled = True
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = True
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Sorted = False
        Me.List1.TabStop = True
        Me.List1.Visible = True
        Me.List1.MultiColumn = False
        Me.List1.Name = "List1"
        '
        'Label6
        '
        Me.Label6.Text = "Folder to ZIP:"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.Location = New System.Drawing.Point(16, 368)
        Me.Label6.TabIndex = 22
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.Text = "Base folder:"
        Me.Label5.Size = New System.Drawing.Size(65, 17)
        Me.Label5.Location = New System.Drawing.Point(16, 280)
        Me.Label5.TabIndex = 20
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Enabled = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = False
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.Text = "Dir to extract the ZIP file:"
        Me.Label4.Size = New System.Drawing.Size(123, 13)
        Me.Label4.Location = New System.Drawing.Point(16, 568)
        Me.Label4.TabIndex = 18
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Enabled = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.Text = "ZIP file:"
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.TabIndex = 14
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Enabled = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = False
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.Text = "Progress:"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.Location = New System.Drawing.Point(16, 456)
        Me.Label2.TabIndex = 10
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.Text = "Comment:"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.Location = New System.Drawing.Point(16, 112)
        Me.Label1.TabIndex = 8
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'frmMain
        '
        Me.Controls.Add(cmdClear)
        Me.Controls.Add(txtBaseFolder)
        Me.Controls.Add(Picture1)
        Me.Controls.Add(txtExtractDir)
        Me.Controls.Add(cmdExtract)
        Me.Controls.Add(lstProgress)
        Me.Controls.Add(chkEncrypt)
        Me.Controls.Add(txtPassword)
        Me.Controls.Add(txtComment)
        Me.Controls.Add(txtDestinationZipFile)
        Me.Controls.Add(cmdZipFiles)
        Me.Controls.Add(txtFolderToZip)
        Me.Controls.Add(cmdZipFolder)
        Me.Controls.Add(cmdAddFiles)
        Me.Controls.Add(List1)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
        Me.Picture1.Controls.Add(lblTitle)
        Me.Picture1.Controls.Add(lblTitleName)
        Me.Picture1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
