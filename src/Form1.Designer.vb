<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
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
	Public WithEvents txtRev As System.Windows.Forms.TextBox
	Public WithEvents txtError As System.Windows.Forms.TextBox
	Public WithEvents cmdRead As System.Windows.Forms.Button
	Public WithEvents txtResults As System.Windows.Forms.TextBox
	Public WithEvents frmResults As System.Windows.Forms.GroupBox
	Public WithEvents ckLF As System.Windows.Forms.CheckBox
	Public WithEvents ckCR As System.Windows.Forms.CheckBox
	Public WithEvents frmTerm As System.Windows.Forms.GroupBox
	Public WithEvents cmdSend As System.Windows.Forms.Button
	Public WithEvents txtCmd As System.Windows.Forms.TextBox
	Public WithEvents frmCMD As System.Windows.Forms.GroupBox
	Public WithEvents cmdFindLstn As System.Windows.Forms.Button
	Public WithEvents cmdCLS As System.Windows.Forms.Button
	Public WithEvents cmdRST As System.Windows.Forms.Button
	Public WithEvents frm488_2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdSpoll As System.Windows.Forms.Button
	Public WithEvents cmdDevClr As System.Windows.Forms.Button
	Public WithEvents cmdIFC As System.Windows.Forms.Button
	Public WithEvents frm488_1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdSet As System.Windows.Forms.Button
	Public WithEvents txtAddr As System.Windows.Forms.TextBox
	Public WithEvents frmAddr As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdInitialize As System.Windows.Forms.Button
	Public WithEvents ImageICS As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtRev = New System.Windows.Forms.TextBox
        Me.txtError = New System.Windows.Forms.TextBox
        Me.frmResults = New System.Windows.Forms.GroupBox
        Me.ckAuto = New System.Windows.Forms.CheckBox
        Me.cmdRead = New System.Windows.Forms.Button
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.frmTerm = New System.Windows.Forms.GroupBox
        Me.ckLF = New System.Windows.Forms.CheckBox
        Me.ckCR = New System.Windows.Forms.CheckBox
        Me.frmCMD = New System.Windows.Forms.GroupBox
        Me.cmdSend = New System.Windows.Forms.Button
        Me.txtCmd = New System.Windows.Forms.TextBox
        Me.frm488_2 = New System.Windows.Forms.GroupBox
        Me.cmdFindLstn = New System.Windows.Forms.Button
        Me.cmdCLS = New System.Windows.Forms.Button
        Me.cmdRST = New System.Windows.Forms.Button
        Me.frm488_1 = New System.Windows.Forms.GroupBox
        Me.cmdTrig = New System.Windows.Forms.Button
        Me.cmdSpoll = New System.Windows.Forms.Button
        Me.cmdDevClr = New System.Windows.Forms.Button
        Me.cmdIFC = New System.Windows.Forms.Button
        Me.frmAddr = New System.Windows.Forms.GroupBox
        Me.cmdSet = New System.Windows.Forms.Button
        Me.txtAddr = New System.Windows.Forms.TextBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdInitialize = New System.Windows.Forms.Button
        Me.ImageICS = New System.Windows.Forms.PictureBox
        Me.frmResults.SuspendLayout()
        Me.frmTerm.SuspendLayout()
        Me.frmCMD.SuspendLayout()
        Me.frm488_2.SuspendLayout()
        Me.frm488_1.SuspendLayout()
        Me.frmAddr.SuspendLayout()
        CType(Me.ImageICS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRev
        '
        Me.txtRev.AcceptsReturn = True
        Me.txtRev.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRev.Location = New System.Drawing.Point(197, 437)
        Me.txtRev.MaxLength = 0
        Me.txtRev.Name = "txtRev"
        Me.txtRev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRev.Size = New System.Drawing.Size(137, 13)
        Me.txtRev.TabIndex = 21
        '
        'txtError
        '
        Me.txtError.AcceptsReturn = True
        Me.txtError.BackColor = System.Drawing.SystemColors.Window
        Me.txtError.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtError.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtError.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtError.Location = New System.Drawing.Point(48, 0)
        Me.txtError.MaxLength = 0
        Me.txtError.Name = "txtError"
        Me.txtError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtError.Size = New System.Drawing.Size(537, 20)
        Me.txtError.TabIndex = 17
        Me.txtError.Visible = False
        '
        'frmResults
        '
        Me.frmResults.BackColor = System.Drawing.SystemColors.Control
        Me.frmResults.Controls.Add(Me.ckAuto)
        Me.frmResults.Controls.Add(Me.cmdRead)
        Me.frmResults.Controls.Add(Me.txtResults)
        Me.frmResults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmResults.Location = New System.Drawing.Point(48, 232)
        Me.frmResults.Name = "frmResults"
        Me.frmResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmResults.Size = New System.Drawing.Size(377, 129)
        Me.frmResults.TabIndex = 14
        Me.frmResults.TabStop = False
        Me.frmResults.Text = "Device Response"
        '
        'ckAuto
        '
        Me.ckAuto.AccessibleName = "ckAutoQuery"
        Me.ckAuto.AutoSize = True
        Me.ckAuto.Location = New System.Drawing.Point(16, 24)
        Me.ckAuto.Name = "ckAuto"
        Me.ckAuto.Size = New System.Drawing.Size(82, 18)
        Me.ckAuto.TabIndex = 17
        Me.ckAuto.Text = "Auto Query"
        Me.ckAuto.UseVisualStyleBackColor = True
        '
        'cmdRead
        '
        Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRead.Location = New System.Drawing.Point(192, 16)
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRead.Size = New System.Drawing.Size(169, 25)
        Me.cmdRead.TabIndex = 16
        Me.cmdRead.Text = "Read Device Response"
        Me.cmdRead.UseVisualStyleBackColor = False
        '
        'txtResults
        '
        Me.txtResults.AcceptsReturn = True
        Me.txtResults.BackColor = System.Drawing.SystemColors.Window
        Me.txtResults.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResults.Location = New System.Drawing.Point(16, 56)
        Me.txtResults.MaxLength = 0
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResults.Size = New System.Drawing.Size(353, 65)
        Me.txtResults.TabIndex = 15
        '
        'frmTerm
        '
        Me.frmTerm.BackColor = System.Drawing.SystemColors.Control
        Me.frmTerm.Controls.Add(Me.ckLF)
        Me.frmTerm.Controls.Add(Me.ckCR)
        Me.frmTerm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTerm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTerm.Location = New System.Drawing.Point(48, 88)
        Me.frmTerm.Name = "frmTerm"
        Me.frmTerm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTerm.Size = New System.Drawing.Size(217, 57)
        Me.frmTerm.TabIndex = 13
        Me.frmTerm.TabStop = False
        Me.frmTerm.Text = "Command Terminators"
        '
        'ckLF
        '
        Me.ckLF.BackColor = System.Drawing.SystemColors.Control
        Me.ckLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckLF.Location = New System.Drawing.Point(120, 32)
        Me.ckLF.Name = "ckLF"
        Me.ckLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckLF.Size = New System.Drawing.Size(41, 17)
        Me.ckLF.TabIndex = 19
        Me.ckLF.Text = "LF"
        Me.ckLF.UseVisualStyleBackColor = False
        '
        'ckCR
        '
        Me.ckCR.BackColor = System.Drawing.SystemColors.Control
        Me.ckCR.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckCR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckCR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckCR.Location = New System.Drawing.Point(16, 24)
        Me.ckCR.Name = "ckCR"
        Me.ckCR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckCR.Size = New System.Drawing.Size(49, 25)
        Me.ckCR.TabIndex = 18
        Me.ckCR.Text = "CR"
        Me.ckCR.UseVisualStyleBackColor = False
        '
        'frmCMD
        '
        Me.frmCMD.BackColor = System.Drawing.SystemColors.Control
        Me.frmCMD.Controls.Add(Me.cmdSend)
        Me.frmCMD.Controls.Add(Me.txtCmd)
        Me.frmCMD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCMD.Location = New System.Drawing.Point(48, 160)
        Me.frmCMD.Name = "frmCMD"
        Me.frmCMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCMD.Size = New System.Drawing.Size(377, 57)
        Me.frmCMD.TabIndex = 10
        Me.frmCMD.TabStop = False
        Me.frmCMD.Text = "Device Command"
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSend.Location = New System.Drawing.Point(320, 24)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSend.Size = New System.Drawing.Size(49, 25)
        Me.cmdSend.TabIndex = 12
        Me.cmdSend.Text = "Send"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'txtCmd
        '
        Me.txtCmd.AcceptsReturn = True
        Me.txtCmd.BackColor = System.Drawing.SystemColors.Window
        Me.txtCmd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCmd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCmd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCmd.Location = New System.Drawing.Point(16, 24)
        Me.txtCmd.MaxLength = 0
        Me.txtCmd.Name = "txtCmd"
        Me.txtCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCmd.Size = New System.Drawing.Size(281, 20)
        Me.txtCmd.TabIndex = 11
        '
        'frm488_2
        '
        Me.frm488_2.BackColor = System.Drawing.SystemColors.Control
        Me.frm488_2.Controls.Add(Me.cmdFindLstn)
        Me.frm488_2.Controls.Add(Me.cmdCLS)
        Me.frm488_2.Controls.Add(Me.cmdRST)
        Me.frm488_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm488_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm488_2.Location = New System.Drawing.Point(488, 232)
        Me.frm488_2.Name = "frm488_2"
        Me.frm488_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm488_2.Size = New System.Drawing.Size(97, 129)
        Me.frm488_2.TabIndex = 6
        Me.frm488_2.TabStop = False
        Me.frm488_2.Text = "488.2 Cmds"
        '
        'cmdFindLstn
        '
        Me.cmdFindLstn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFindLstn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFindLstn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFindLstn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFindLstn.Location = New System.Drawing.Point(10, 24)
        Me.cmdFindLstn.Name = "cmdFindLstn"
        Me.cmdFindLstn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFindLstn.Size = New System.Drawing.Size(77, 25)
        Me.cmdFindLstn.TabIndex = 22
        Me.cmdFindLstn.Text = "FindLstn"
        Me.cmdFindLstn.UseVisualStyleBackColor = False
        '
        'cmdCLS
        '
        Me.cmdCLS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCLS.Location = New System.Drawing.Point(10, 96)
        Me.cmdCLS.Name = "cmdCLS"
        Me.cmdCLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCLS.Size = New System.Drawing.Size(77, 25)
        Me.cmdCLS.TabIndex = 9
        Me.cmdCLS.Text = "Send  *CLS"
        Me.cmdCLS.UseVisualStyleBackColor = False
        '
        'cmdRST
        '
        Me.cmdRST.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRST.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRST.Location = New System.Drawing.Point(10, 60)
        Me.cmdRST.Name = "cmdRST"
        Me.cmdRST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRST.Size = New System.Drawing.Size(77, 25)
        Me.cmdRST.TabIndex = 8
        Me.cmdRST.Text = "Send *RST"
        Me.cmdRST.UseVisualStyleBackColor = False
        '
        'frm488_1
        '
        Me.frm488_1.BackColor = System.Drawing.SystemColors.Control
        Me.frm488_1.Controls.Add(Me.cmdTrig)
        Me.frm488_1.Controls.Add(Me.cmdSpoll)
        Me.frm488_1.Controls.Add(Me.cmdDevClr)
        Me.frm488_1.Controls.Add(Me.cmdIFC)
        Me.frm488_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm488_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm488_1.Location = New System.Drawing.Point(488, 24)
        Me.frm488_1.Name = "frm488_1"
        Me.frm488_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm488_1.Size = New System.Drawing.Size(97, 180)
        Me.frm488_1.TabIndex = 5
        Me.frm488_1.TabStop = False
        Me.frm488_1.Text = "488.1 Comds"
        '
        'cmdTrig
        '
        Me.cmdTrig.Location = New System.Drawing.Point(9, 141)
        Me.cmdTrig.Name = "cmdTrig"
        Me.cmdTrig.Size = New System.Drawing.Size(77, 25)
        Me.cmdTrig.TabIndex = 24
        Me.cmdTrig.Text = "Trigger"
        Me.cmdTrig.UseVisualStyleBackColor = True
        '
        'cmdSpoll
        '
        Me.cmdSpoll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpoll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSpoll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpoll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSpoll.Location = New System.Drawing.Point(9, 104)
        Me.cmdSpoll.Name = "cmdSpoll"
        Me.cmdSpoll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSpoll.Size = New System.Drawing.Size(77, 25)
        Me.cmdSpoll.TabIndex = 23
        Me.cmdSpoll.Text = "Serial Poll"
        Me.cmdSpoll.UseVisualStyleBackColor = False
        '
        'cmdDevClr
        '
        Me.cmdDevClr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDevClr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDevClr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDevClr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDevClr.Location = New System.Drawing.Point(8, 68)
        Me.cmdDevClr.Name = "cmdDevClr"
        Me.cmdDevClr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDevClr.Size = New System.Drawing.Size(77, 25)
        Me.cmdDevClr.TabIndex = 20
        Me.cmdDevClr.Text = "Device Clear"
        Me.cmdDevClr.UseVisualStyleBackColor = False
        '
        'cmdIFC
        '
        Me.cmdIFC.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIFC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIFC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIFC.Location = New System.Drawing.Point(7, 33)
        Me.cmdIFC.Name = "cmdIFC"
        Me.cmdIFC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIFC.Size = New System.Drawing.Size(77, 25)
        Me.cmdIFC.TabIndex = 7
        Me.cmdIFC.Text = "Send IFC"
        Me.cmdIFC.UseVisualStyleBackColor = False
        '
        'frmAddr
        '
        Me.frmAddr.BackColor = System.Drawing.SystemColors.Menu
        Me.frmAddr.Controls.Add(Me.cmdSet)
        Me.frmAddr.Controls.Add(Me.txtAddr)
        Me.frmAddr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAddr.Location = New System.Drawing.Point(168, 24)
        Me.frmAddr.Name = "frmAddr"
        Me.frmAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAddr.Size = New System.Drawing.Size(137, 57)
        Me.frmAddr.TabIndex = 2
        Me.frmAddr.TabStop = False
        Me.frmAddr.Text = "Device Address"
        '
        'cmdSet
        '
        Me.cmdSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSet.Location = New System.Drawing.Point(72, 24)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSet.Size = New System.Drawing.Size(49, 25)
        Me.cmdSet.TabIndex = 4
        Me.cmdSet.Text = "Set"
        Me.cmdSet.UseVisualStyleBackColor = False
        '
        'txtAddr
        '
        Me.txtAddr.AcceptsReturn = True
        Me.txtAddr.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddr.Location = New System.Drawing.Point(16, 24)
        Me.txtAddr.MaxLength = 0
        Me.txtAddr.Name = "txtAddr"
        Me.txtAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddr.Size = New System.Drawing.Size(33, 20)
        Me.txtAddr.TabIndex = 3
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(504, 432)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(77, 25)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdInitialize
        '
        Me.cmdInitialize.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInitialize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInitialize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitialize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInitialize.Location = New System.Drawing.Point(64, 40)
        Me.cmdInitialize.Name = "cmdInitialize"
        Me.cmdInitialize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInitialize.Size = New System.Drawing.Size(73, 25)
        Me.cmdInitialize.TabIndex = 0
        Me.cmdInitialize.Text = "Initialize"
        Me.cmdInitialize.UseVisualStyleBackColor = False
        '
        'ImageICS
        '
        Me.ImageICS.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageICS.Image = CType(resources.GetObject("ImageICS.Image"), System.Drawing.Image)
        Me.ImageICS.Location = New System.Drawing.Point(455, 367)
        Me.ImageICS.Name = "ImageICS"
        Me.ImageICS.Size = New System.Drawing.Size(157, 51)
        Me.ImageICS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageICS.TabIndex = 22
        Me.ImageICS.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(635, 472)
        Me.Controls.Add(Me.txtRev)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.frmResults)
        Me.Controls.Add(Me.frmTerm)
        Me.Controls.Add(Me.frmCMD)
        Me.Controls.Add(Me.frm488_2)
        Me.Controls.Add(Me.frm488_1)
        Me.Controls.Add(Me.frmAddr)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdInitialize)
        Me.Controls.Add(Me.ImageICS)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Northwind Visual Basic.NET Demo"
        Me.frmResults.ResumeLayout(False)
        Me.frmResults.PerformLayout()
        Me.frmTerm.ResumeLayout(False)
        Me.frmCMD.ResumeLayout(False)
        Me.frmCMD.PerformLayout()
        Me.frm488_2.ResumeLayout(False)
        Me.frm488_1.ResumeLayout(False)
        Me.frmAddr.ResumeLayout(False)
        Me.frmAddr.PerformLayout()
        CType(Me.ImageICS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckAuto As System.Windows.Forms.CheckBox
    Friend WithEvents cmdTrig As System.Windows.Forms.Button
#End Region
End Class
