Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmUMSMain
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUMSMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLicenseValue = New System.Windows.Forms.TextBox
        Me.ListNoinstall = New System.Windows.Forms.ListBox
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.txtRevTTSPort = New System.Windows.Forms.TextBox
        Me.txtRevTTSLangCount = New System.Windows.Forms.TextBox
        Me.txtRevSoftPhoneCount = New System.Windows.Forms.TextBox
        Me.txtRevUMSCount = New System.Windows.Forms.TextBox
        Me.txtRevMacAddr = New System.Windows.Forms.TextBox
        Me.txtRevMacType = New System.Windows.Forms.TextBox
        Me.txtLicenseType = New System.Windows.Forms.TextBox
        Me.txtRevCallCount = New System.Windows.Forms.TextBox
        Me.chkRevTTSPort = New System.Windows.Forms.CheckBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.chkRevFaxRecvUse = New System.Windows.Forms.CheckBox
        Me.chkRevFaxSendUse = New System.Windows.Forms.CheckBox
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblRevMacAddr = New System.Windows.Forms.Label
        Me.lblRevMacType = New System.Windows.Forms.Label
        Me.lblRevLicenseType = New System.Windows.Forms.Label
        Me.lblRevCallCount = New System.Windows.Forms.Label
        Me.lblRevTTSLangCount = New System.Windows.Forms.Label
        Me.lblRevSoftPhoneCount = New System.Windows.Forms.Label
        Me.lblRevUMSCount = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.CBInsert = New System.Windows.Forms.Button
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ChkWebDav = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CBLogonFormat = New System.Windows.Forms.CheckBox
        Me.CHKFBA = New System.Windows.Forms.CheckBox
        Me.ButtonTestWebDAV = New System.Windows.Forms.Button
        Me.CheckHttps = New System.Windows.Forms.CheckBox
        Me.ButtonLANSetting = New System.Windows.Forms.Button
        Me.TextBoxProxyAddr = New System.Windows.Forms.TextBox
        Me.TextBoxWebDavIP = New System.Windows.Forms.TextBox
        Me.CheckBoxUseProxy = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ButtonCheckWinInfo = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TBDomain = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TBEmailPwd = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.BTSaveEmailAccount = New System.Windows.Forms.Button
        Me.TBEmailLoginID = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TbUDPport = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtUMSIP = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CBMcpSave = New System.Windows.Forms.Button
        Me.TxtMCPIP = New System.Windows.Forms.TextBox
        Me.TxtNodeID = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.RBCreate = New System.Windows.Forms.RadioButton
        Me.CBdbExe = New System.Windows.Forms.Button
        Me.OpSubscriber = New System.Windows.Forms.RadioButton
        Me.OpGreeting = New System.Windows.Forms.RadioButton
        Me.OpPrompt = New System.Windows.Forms.RadioButton
        Me.OpMsg = New System.Windows.Forms.RadioButton
        Me.OpBlock = New System.Windows.Forms.RadioButton
        Me.OpAll = New System.Windows.Forms.RadioButton
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.CBSavePwd = New System.Windows.Forms.Button
        Me.TxtConfPwd = New System.Windows.Forms.TextBox
        Me.TxtNewPwd = New System.Windows.Forms.TextBox
        Me.TxtCurPwd = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me._Frame7_0 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.CBLangSave = New System.Windows.Forms.Button
        Me.ListLang2 = New System.Windows.Forms.ListBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Listlang1 = New System.Windows.Forms.ListBox
        Me._Frame7_1 = New System.Windows.Forms.GroupBox
        Me.ListDefault = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.BTDefault = New System.Windows.Forms.Button
        Me.ListVoice1 = New System.Windows.Forms.ListBox
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.ListVoice2 = New System.Windows.Forms.ListBox
        Me.CBVoiceSave = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.BtMCP = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ChkStatusListBox1 = New System.Windows.Forms.CheckedListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btUMS = New System.Windows.Forms.Button
        Me.LabelUMS = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Frame7 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me._Frame7_0.SuspendLayout()
        Me._Frame7_1.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Frame7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLicenseValue
        '
        Me.txtLicenseValue.AcceptsReturn = True
        Me.txtLicenseValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtLicenseValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLicenseValue.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtLicenseValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLicenseValue.Location = New System.Drawing.Point(40, 64)
        Me.txtLicenseValue.MaxLength = 53
        Me.txtLicenseValue.Name = "txtLicenseValue"
        Me.txtLicenseValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLicenseValue.Size = New System.Drawing.Size(672, 21)
        Me.txtLicenseValue.TabIndex = 61
        Me.txtLicenseValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLicenseValue, "Input License key, including '-' character.")
        '
        'ListNoinstall
        '
        Me.ListNoinstall.Enabled = False
        Me.ListNoinstall.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.ListNoinstall.ItemHeight = 15
        Me.ListNoinstall.Location = New System.Drawing.Point(16, 216)
        Me.ListNoinstall.Name = "ListNoinstall"
        Me.ListNoinstall.Size = New System.Drawing.Size(165, 94)
        Me.ListNoinstall.Sorted = True
        Me.ListNoinstall.TabIndex = 67
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(-2, 6)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(844, 448)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame3)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(836, 422)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "License"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.PictureBox6)
        Me.Frame3.Controls.Add(Me.txtRevTTSPort)
        Me.Frame3.Controls.Add(Me.txtRevTTSLangCount)
        Me.Frame3.Controls.Add(Me.txtRevSoftPhoneCount)
        Me.Frame3.Controls.Add(Me.txtRevUMSCount)
        Me.Frame3.Controls.Add(Me.txtRevMacAddr)
        Me.Frame3.Controls.Add(Me.txtRevMacType)
        Me.Frame3.Controls.Add(Me.txtLicenseType)
        Me.Frame3.Controls.Add(Me.txtRevCallCount)
        Me.Frame3.Controls.Add(Me.chkRevTTSPort)
        Me.Frame3.Controls.Add(Me.Frame2)
        Me.Frame3.Controls.Add(Me.Line1)
        Me.Frame3.Controls.Add(Me.lblRevMacAddr)
        Me.Frame3.Controls.Add(Me.lblRevMacType)
        Me.Frame3.Controls.Add(Me.lblRevLicenseType)
        Me.Frame3.Controls.Add(Me.lblRevCallCount)
        Me.Frame3.Controls.Add(Me.lblRevTTSLangCount)
        Me.Frame3.Controls.Add(Me.lblRevSoftPhoneCount)
        Me.Frame3.Controls.Add(Me.lblRevUMSCount)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame3.Location = New System.Drawing.Point(8, 144)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(824, 272)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "License Information"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox6.Location = New System.Drawing.Point(40, 32)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.TabIndex = 40
        Me.PictureBox6.TabStop = False
        '
        'txtRevTTSPort
        '
        Me.txtRevTTSPort.AcceptsReturn = True
        Me.txtRevTTSPort.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevTTSPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevTTSPort.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevTTSPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevTTSPort.Location = New System.Drawing.Point(576, 61)
        Me.txtRevTTSPort.MaxLength = 0
        Me.txtRevTTSPort.Name = "txtRevTTSPort"
        Me.txtRevTTSPort.ReadOnly = True
        Me.txtRevTTSPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevTTSPort.Size = New System.Drawing.Size(126, 21)
        Me.txtRevTTSPort.TabIndex = 5
        Me.txtRevTTSPort.TabStop = False
        Me.txtRevTTSPort.Text = "0"
        Me.txtRevTTSPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevTTSLangCount
        '
        Me.txtRevTTSLangCount.AcceptsReturn = True
        Me.txtRevTTSLangCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevTTSLangCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevTTSLangCount.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevTTSLangCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevTTSLangCount.Location = New System.Drawing.Point(576, 112)
        Me.txtRevTTSLangCount.MaxLength = 0
        Me.txtRevTTSLangCount.Name = "txtRevTTSLangCount"
        Me.txtRevTTSLangCount.ReadOnly = True
        Me.txtRevTTSLangCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevTTSLangCount.Size = New System.Drawing.Size(126, 21)
        Me.txtRevTTSLangCount.TabIndex = 10
        Me.txtRevTTSLangCount.TabStop = False
        Me.txtRevTTSLangCount.Text = "0"
        Me.txtRevTTSLangCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevSoftPhoneCount
        '
        Me.txtRevSoftPhoneCount.AcceptsReturn = True
        Me.txtRevSoftPhoneCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevSoftPhoneCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevSoftPhoneCount.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevSoftPhoneCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevSoftPhoneCount.Location = New System.Drawing.Point(424, 112)
        Me.txtRevSoftPhoneCount.MaxLength = 0
        Me.txtRevSoftPhoneCount.Name = "txtRevSoftPhoneCount"
        Me.txtRevSoftPhoneCount.ReadOnly = True
        Me.txtRevSoftPhoneCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevSoftPhoneCount.Size = New System.Drawing.Size(126, 21)
        Me.txtRevSoftPhoneCount.TabIndex = 9
        Me.txtRevSoftPhoneCount.TabStop = False
        Me.txtRevSoftPhoneCount.Text = "0"
        Me.txtRevSoftPhoneCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevUMSCount
        '
        Me.txtRevUMSCount.AcceptsReturn = True
        Me.txtRevUMSCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevUMSCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevUMSCount.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevUMSCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevUMSCount.Location = New System.Drawing.Point(424, 61)
        Me.txtRevUMSCount.MaxLength = 0
        Me.txtRevUMSCount.Name = "txtRevUMSCount"
        Me.txtRevUMSCount.ReadOnly = True
        Me.txtRevUMSCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevUMSCount.Size = New System.Drawing.Size(126, 21)
        Me.txtRevUMSCount.TabIndex = 8
        Me.txtRevUMSCount.TabStop = False
        Me.txtRevUMSCount.Text = "0"
        Me.txtRevUMSCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevMacAddr
        '
        Me.txtRevMacAddr.AcceptsReturn = True
        Me.txtRevMacAddr.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevMacAddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevMacAddr.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevMacAddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevMacAddr.Location = New System.Drawing.Point(128, 61)
        Me.txtRevMacAddr.MaxLength = 0
        Me.txtRevMacAddr.Name = "txtRevMacAddr"
        Me.txtRevMacAddr.ReadOnly = True
        Me.txtRevMacAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevMacAddr.Size = New System.Drawing.Size(243, 21)
        Me.txtRevMacAddr.TabIndex = 14
        Me.txtRevMacAddr.TabStop = False
        Me.txtRevMacAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevMacType
        '
        Me.txtRevMacType.AcceptsReturn = True
        Me.txtRevMacType.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevMacType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevMacType.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevMacType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevMacType.Location = New System.Drawing.Point(128, 112)
        Me.txtRevMacType.MaxLength = 0
        Me.txtRevMacType.Name = "txtRevMacType"
        Me.txtRevMacType.ReadOnly = True
        Me.txtRevMacType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevMacType.Size = New System.Drawing.Size(243, 21)
        Me.txtRevMacType.TabIndex = 13
        Me.txtRevMacType.TabStop = False
        Me.txtRevMacType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLicenseType
        '
        Me.txtLicenseType.AcceptsReturn = True
        Me.txtLicenseType.BackColor = System.Drawing.SystemColors.Window
        Me.txtLicenseType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLicenseType.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtLicenseType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLicenseType.Location = New System.Drawing.Point(128, 173)
        Me.txtLicenseType.MaxLength = 0
        Me.txtLicenseType.Name = "txtLicenseType"
        Me.txtLicenseType.ReadOnly = True
        Me.txtLicenseType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLicenseType.Size = New System.Drawing.Size(243, 21)
        Me.txtLicenseType.TabIndex = 12
        Me.txtLicenseType.TabStop = False
        Me.txtLicenseType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevCallCount
        '
        Me.txtRevCallCount.AcceptsReturn = True
        Me.txtRevCallCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtRevCallCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRevCallCount.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtRevCallCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRevCallCount.Location = New System.Drawing.Point(576, 216)
        Me.txtRevCallCount.MaxLength = 0
        Me.txtRevCallCount.Name = "txtRevCallCount"
        Me.txtRevCallCount.ReadOnly = True
        Me.txtRevCallCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRevCallCount.Size = New System.Drawing.Size(126, 21)
        Me.txtRevCallCount.TabIndex = 11
        Me.txtRevCallCount.TabStop = False
        Me.txtRevCallCount.Text = "0"
        Me.txtRevCallCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRevCallCount.Visible = False
        '
        'chkRevTTSPort
        '
        Me.chkRevTTSPort.AutoCheck = False
        Me.chkRevTTSPort.BackColor = System.Drawing.SystemColors.Control
        Me.chkRevTTSPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRevTTSPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRevTTSPort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkRevTTSPort.Location = New System.Drawing.Point(576, 41)
        Me.chkRevTTSPort.Name = "chkRevTTSPort"
        Me.chkRevTTSPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRevTTSPort.Size = New System.Drawing.Size(112, 20)
        Me.chkRevTTSPort.TabIndex = 6
        Me.chkRevTTSPort.TabStop = False
        Me.chkRevTTSPort.Text = "Use TTS Port"
        Me.chkRevTTSPort.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkRevFaxRecvUse)
        Me.Frame2.Controls.Add(Me.chkRevFaxSendUse)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(424, 152)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(280, 56)
        Me.Frame2.TabIndex = 15
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Fax Use"
        '
        'chkRevFaxRecvUse
        '
        Me.chkRevFaxRecvUse.AutoCheck = False
        Me.chkRevFaxRecvUse.BackColor = System.Drawing.SystemColors.Control
        Me.chkRevFaxRecvUse.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRevFaxRecvUse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRevFaxRecvUse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkRevFaxRecvUse.Location = New System.Drawing.Point(16, 24)
        Me.chkRevFaxRecvUse.Name = "chkRevFaxRecvUse"
        Me.chkRevFaxRecvUse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRevFaxRecvUse.Size = New System.Drawing.Size(113, 20)
        Me.chkRevFaxRecvUse.TabIndex = 4
        Me.chkRevFaxRecvUse.TabStop = False
        Me.chkRevFaxRecvUse.Text = "Use FaxRecv"
        Me.chkRevFaxRecvUse.UseVisualStyleBackColor = False
        '
        'chkRevFaxSendUse
        '
        Me.chkRevFaxSendUse.AutoCheck = False
        Me.chkRevFaxSendUse.BackColor = System.Drawing.SystemColors.Control
        Me.chkRevFaxSendUse.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRevFaxSendUse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRevFaxSendUse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkRevFaxSendUse.Location = New System.Drawing.Point(159, 24)
        Me.chkRevFaxSendUse.Name = "chkRevFaxSendUse"
        Me.chkRevFaxSendUse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRevFaxSendUse.Size = New System.Drawing.Size(113, 20)
        Me.chkRevFaxSendUse.TabIndex = 7
        Me.chkRevFaxSendUse.TabStop = False
        Me.chkRevFaxSendUse.Text = "Use FaxSend"
        Me.chkRevFaxSendUse.UseVisualStyleBackColor = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Line1.Location = New System.Drawing.Point(224, 32)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(0, 168)
        Me.Line1.TabIndex = 16
        '
        'lblRevMacAddr
        '
        Me.lblRevMacAddr.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevMacAddr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevMacAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevMacAddr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevMacAddr.Location = New System.Drawing.Point(128, 41)
        Me.lblRevMacAddr.Name = "lblRevMacAddr"
        Me.lblRevMacAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevMacAddr.Size = New System.Drawing.Size(156, 20)
        Me.lblRevMacAddr.TabIndex = 22
        Me.lblRevMacAddr.Text = "MAC Address"
        '
        'lblRevMacType
        '
        Me.lblRevMacType.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevMacType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevMacType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevMacType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevMacType.Location = New System.Drawing.Point(128, 95)
        Me.lblRevMacType.Name = "lblRevMacType"
        Me.lblRevMacType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevMacType.Size = New System.Drawing.Size(156, 20)
        Me.lblRevMacType.TabIndex = 21
        Me.lblRevMacType.Text = "MAC Address Type"
        '
        'lblRevLicenseType
        '
        Me.lblRevLicenseType.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevLicenseType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevLicenseType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevLicenseType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevLicenseType.Location = New System.Drawing.Point(128, 153)
        Me.lblRevLicenseType.Name = "lblRevLicenseType"
        Me.lblRevLicenseType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevLicenseType.Size = New System.Drawing.Size(156, 20)
        Me.lblRevLicenseType.TabIndex = 20
        Me.lblRevLicenseType.Text = "License Key Type"
        '
        'lblRevCallCount
        '
        Me.lblRevCallCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevCallCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevCallCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevCallCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevCallCount.Location = New System.Drawing.Point(458, 216)
        Me.lblRevCallCount.Name = "lblRevCallCount"
        Me.lblRevCallCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevCallCount.Size = New System.Drawing.Size(104, 20)
        Me.lblRevCallCount.TabIndex = 19
        Me.lblRevCallCount.Text = "IP-UMS Version"
        Me.lblRevCallCount.Visible = False
        '
        'lblRevTTSLangCount
        '
        Me.lblRevTTSLangCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevTTSLangCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevTTSLangCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevTTSLangCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevTTSLangCount.Location = New System.Drawing.Point(576, 95)
        Me.lblRevTTSLangCount.Name = "lblRevTTSLangCount"
        Me.lblRevTTSLangCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevTTSLangCount.Size = New System.Drawing.Size(128, 20)
        Me.lblRevTTSLangCount.TabIndex = 18
        Me.lblRevTTSLangCount.Text = "TTS Language "
        '
        'lblRevSoftPhoneCount
        '
        Me.lblRevSoftPhoneCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevSoftPhoneCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevSoftPhoneCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevSoftPhoneCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevSoftPhoneCount.Location = New System.Drawing.Point(424, 95)
        Me.lblRevSoftPhoneCount.Name = "lblRevSoftPhoneCount"
        Me.lblRevSoftPhoneCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevSoftPhoneCount.Size = New System.Drawing.Size(128, 20)
        Me.lblRevSoftPhoneCount.TabIndex = 17
        Me.lblRevSoftPhoneCount.Text = "Use Email Server"
        '
        'lblRevUMSCount
        '
        Me.lblRevUMSCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevUMSCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRevUMSCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRevUMSCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRevUMSCount.Location = New System.Drawing.Point(424, 41)
        Me.lblRevUMSCount.Name = "lblRevUMSCount"
        Me.lblRevUMSCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRevUMSCount.Size = New System.Drawing.Size(128, 20)
        Me.lblRevUMSCount.TabIndex = 16
        Me.lblRevUMSCount.Text = "UMS Port Count"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.PictureBox5)
        Me.Frame1.Controls.Add(Me.CBInsert)
        Me.Frame1.Controls.Add(Me.txtLicenseValue)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(824, 120)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "License Key "
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox5.Location = New System.Drawing.Point(40, 24)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.TabIndex = 63
        Me.PictureBox5.TabStop = False
        '
        'CBInsert
        '
        Me.CBInsert.BackColor = System.Drawing.SystemColors.Control
        Me.CBInsert.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBInsert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBInsert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBInsert.Location = New System.Drawing.Point(720, 64)
        Me.CBInsert.Name = "CBInsert"
        Me.CBInsert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBInsert.Size = New System.Drawing.Size(88, 24)
        Me.CBInsert.TabIndex = 62
        Me.CBInsert.Text = "Register"
        Me.CBInsert.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.GroupBox5)
        Me._SSTab1_TabPage1.Controls.Add(Me.GroupBox4)
        Me._SSTab1_TabPage1.Controls.Add(Me.GroupBox3)
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame5)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(836, 422)
        Me._SSTab1_TabPage1.TabIndex = 2
        Me._SSTab1_TabPage1.Text = "System Information"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChkWebDav)
        Me.GroupBox5.Location = New System.Drawing.Point(24, 184)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(408, 64)
        Me.GroupBox5.TabIndex = 34
        Me.GroupBox5.TabStop = False
        '
        'ChkWebDav
        '
        Me.ChkWebDav.BackColor = System.Drawing.SystemColors.Control
        Me.ChkWebDav.Checked = True
        Me.ChkWebDav.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkWebDav.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkWebDav.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkWebDav.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkWebDav.Location = New System.Drawing.Point(36, 24)
        Me.ChkWebDav.Name = "ChkWebDav"
        Me.ChkWebDav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkWebDav.Size = New System.Drawing.Size(336, 24)
        Me.ChkWebDav.TabIndex = 36
        Me.ChkWebDav.Text = "Mailbox Synchronization using WebDAV"
        Me.ChkWebDav.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.CBLogonFormat)
        Me.GroupBox4.Controls.Add(Me.CHKFBA)
        Me.GroupBox4.Controls.Add(Me.ButtonTestWebDAV)
        Me.GroupBox4.Controls.Add(Me.CheckHttps)
        Me.GroupBox4.Controls.Add(Me.ButtonLANSetting)
        Me.GroupBox4.Controls.Add(Me.TextBoxProxyAddr)
        Me.GroupBox4.Controls.Add(Me.TextBoxWebDavIP)
        Me.GroupBox4.Controls.Add(Me.CheckBoxUseProxy)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.PictureBox8)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox4.Location = New System.Drawing.Point(440, 184)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(392, 232)
        Me.GroupBox4.TabIndex = 33
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LAN && Security Settings"
        '
        'CBLogonFormat
        '
        Me.CBLogonFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBLogonFormat.Location = New System.Drawing.Point(75, 110)
        Me.CBLogonFormat.Name = "CBLogonFormat"
        Me.CBLogonFormat.Size = New System.Drawing.Size(230, 24)
        Me.CBLogonFormat.TabIndex = 50
        Me.CBLogonFormat.Text = "Logon Format : Full email address"
        '
        'CHKFBA
        '
        Me.CHKFBA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHKFBA.Location = New System.Drawing.Point(56, 89)
        Me.CHKFBA.Name = "CHKFBA"
        Me.CHKFBA.Size = New System.Drawing.Size(230, 24)
        Me.CHKFBA.TabIndex = 44
        Me.CHKFBA.Text = "Use forms-based authentication"
        '
        'ButtonTestWebDAV
        '
        Me.ButtonTestWebDAV.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonTestWebDAV.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonTestWebDAV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonTestWebDAV.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonTestWebDAV.Location = New System.Drawing.Point(208, 200)
        Me.ButtonTestWebDAV.Name = "ButtonTestWebDAV"
        Me.ButtonTestWebDAV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonTestWebDAV.Size = New System.Drawing.Size(78, 24)
        Me.ButtonTestWebDAV.TabIndex = 48
        Me.ButtonTestWebDAV.Text = "Check"
        Me.ButtonTestWebDAV.UseVisualStyleBackColor = False
        '
        'CheckHttps
        '
        Me.CheckHttps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckHttps.Location = New System.Drawing.Point(56, 64)
        Me.CheckHttps.Name = "CheckHttps"
        Me.CheckHttps.Size = New System.Drawing.Size(129, 24)
        Me.CheckHttps.TabIndex = 43
        Me.CheckHttps.Text = "Use https protocol"
        '
        'ButtonLANSetting
        '
        Me.ButtonLANSetting.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonLANSetting.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonLANSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonLANSetting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonLANSetting.Location = New System.Drawing.Point(288, 200)
        Me.ButtonLANSetting.Name = "ButtonLANSetting"
        Me.ButtonLANSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonLANSetting.Size = New System.Drawing.Size(80, 24)
        Me.ButtonLANSetting.TabIndex = 49
        Me.ButtonLANSetting.Text = "Save"
        Me.ButtonLANSetting.UseVisualStyleBackColor = False
        '
        'TextBoxProxyAddr
        '
        Me.TextBoxProxyAddr.Location = New System.Drawing.Point(119, 168)
        Me.TextBoxProxyAddr.Name = "TextBoxProxyAddr"
        Me.TextBoxProxyAddr.Size = New System.Drawing.Size(216, 21)
        Me.TextBoxProxyAddr.TabIndex = 47
        '
        'TextBoxWebDavIP
        '
        Me.TextBoxWebDavIP.Location = New System.Drawing.Point(56, 40)
        Me.TextBoxWebDavIP.Name = "TextBoxWebDavIP"
        Me.TextBoxWebDavIP.Size = New System.Drawing.Size(279, 21)
        Me.TextBoxWebDavIP.TabIndex = 42
        '
        'CheckBoxUseProxy
        '
        Me.CheckBoxUseProxy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxUseProxy.Location = New System.Drawing.Point(56, 135)
        Me.CheckBoxUseProxy.Name = "CheckBoxUseProxy"
        Me.CheckBoxUseProxy.Size = New System.Drawing.Size(288, 24)
        Me.CheckBoxUseProxy.TabIndex = 46
        Me.CheckBoxUseProxy.Text = "Use a proxy server to connect Exchange Server"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(77, 168)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(49, 20)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Script :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox8.Location = New System.Drawing.Point(8, 40)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.TabIndex = 41
        Me.PictureBox8.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(56, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(184, 20)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Exchange Server Name(or IP) :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.ButtonCheckWinInfo)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.TBDomain)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.TBEmailPwd)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.BTSaveEmailAccount)
        Me.GroupBox3.Controls.Add(Me.TBEmailLoginID)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(24, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(408, 152)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Windows Logon"
        '
        'ButtonCheckWinInfo
        '
        Me.ButtonCheckWinInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonCheckWinInfo.Location = New System.Drawing.Point(208, 117)
        Me.ButtonCheckWinInfo.Name = "ButtonCheckWinInfo"
        Me.ButtonCheckWinInfo.Size = New System.Drawing.Size(88, 24)
        Me.ButtonCheckWinInfo.TabIndex = 40
        Me.ButtonCheckWinInfo.Text = "Check"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(16, 40)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'TBDomain
        '
        Me.TBDomain.AcceptsReturn = True
        Me.TBDomain.BackColor = System.Drawing.SystemColors.Window
        Me.TBDomain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBDomain.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TBDomain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBDomain.Location = New System.Drawing.Point(176, 88)
        Me.TBDomain.MaxLength = 0
        Me.TBDomain.Name = "TBDomain"
        Me.TBDomain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBDomain.Size = New System.Drawing.Size(216, 21)
        Me.TBDomain.TabIndex = 39
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(80, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(80, 20)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Domain"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBEmailPwd
        '
        Me.TBEmailPwd.AcceptsReturn = True
        Me.TBEmailPwd.BackColor = System.Drawing.SystemColors.Window
        Me.TBEmailPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBEmailPwd.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TBEmailPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBEmailPwd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBEmailPwd.Location = New System.Drawing.Point(176, 60)
        Me.TBEmailPwd.MaxLength = 0
        Me.TBEmailPwd.Name = "TBEmailPwd"
        Me.TBEmailPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBEmailPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBEmailPwd.Size = New System.Drawing.Size(216, 21)
        Me.TBEmailPwd.TabIndex = 38
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(80, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(72, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Password"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BTSaveEmailAccount
        '
        Me.BTSaveEmailAccount.BackColor = System.Drawing.SystemColors.Control
        Me.BTSaveEmailAccount.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTSaveEmailAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTSaveEmailAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTSaveEmailAccount.Location = New System.Drawing.Point(304, 117)
        Me.BTSaveEmailAccount.Name = "BTSaveEmailAccount"
        Me.BTSaveEmailAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTSaveEmailAccount.Size = New System.Drawing.Size(88, 24)
        Me.BTSaveEmailAccount.TabIndex = 41
        Me.BTSaveEmailAccount.Text = "Save"
        Me.BTSaveEmailAccount.UseVisualStyleBackColor = False
        '
        'TBEmailLoginID
        '
        Me.TBEmailLoginID.AcceptsReturn = True
        Me.TBEmailLoginID.BackColor = System.Drawing.SystemColors.Window
        Me.TBEmailLoginID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBEmailLoginID.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TBEmailLoginID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBEmailLoginID.Location = New System.Drawing.Point(176, 32)
        Me.TBEmailLoginID.MaxLength = 0
        Me.TBEmailLoginID.Name = "TBEmailLoginID"
        Me.TBEmailLoginID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBEmailLoginID.Size = New System.Drawing.Size(216, 21)
        Me.TBEmailLoginID.TabIndex = 37
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(80, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(80, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Account"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Label27)
        Me.Frame5.Controls.Add(Me.TbUDPport)
        Me.Frame5.Controls.Add(Me.Label26)
        Me.Frame5.Controls.Add(Me.PictureBox1)
        Me.Frame5.Controls.Add(Me.Label16)
        Me.Frame5.Controls.Add(Me.TxtUMSIP)
        Me.Frame5.Controls.Add(Me.Label12)
        Me.Frame5.Controls.Add(Me.CBMcpSave)
        Me.Frame5.Controls.Add(Me.TxtMCPIP)
        Me.Frame5.Controls.Add(Me.TxtNodeID)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame5.Location = New System.Drawing.Point(24, 16)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(808, 160)
        Me.Frame5.TabIndex = 30
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "System Information"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(232, 116)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 22)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "(Def. 5061)"
        '
        'TbUDPport
        '
        Me.TbUDPport.AcceptsReturn = True
        Me.TbUDPport.BackColor = System.Drawing.SystemColors.Window
        Me.TbUDPport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TbUDPport.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TbUDPport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TbUDPport.Location = New System.Drawing.Point(176, 114)
        Me.TbUDPport.MaxLength = 0
        Me.TbUDPport.Name = "TbUDPport"
        Me.TbUDPport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbUDPport.Size = New System.Drawing.Size(56, 21)
        Me.TbUDPport.TabIndex = 34
        Me.TbUDPport.Text = "5061"
        Me.TbUDPport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(72, 114)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(104, 20)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "UMS UDP Port"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(24, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(408, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(336, 22)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "You have to enter SIP STACK License in MMC860"
        '
        'TxtUMSIP
        '
        Me.TxtUMSIP.AcceptsReturn = True
        Me.TxtUMSIP.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUMSIP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtUMSIP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TxtUMSIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtUMSIP.Location = New System.Drawing.Point(176, 88)
        Me.TxtUMSIP.MaxLength = 0
        Me.TxtUMSIP.Name = "TxtUMSIP"
        Me.TxtUMSIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtUMSIP.Size = New System.Drawing.Size(216, 21)
        Me.TxtUMSIP.TabIndex = 33
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(72, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(104, 20)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "UMS IP Address"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBMcpSave
        '
        Me.CBMcpSave.BackColor = System.Drawing.SystemColors.Control
        Me.CBMcpSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBMcpSave.Enabled = False
        Me.CBMcpSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBMcpSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBMcpSave.Location = New System.Drawing.Point(304, 120)
        Me.CBMcpSave.Name = "CBMcpSave"
        Me.CBMcpSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBMcpSave.Size = New System.Drawing.Size(88, 24)
        Me.CBMcpSave.TabIndex = 35
        Me.CBMcpSave.Text = "Save"
        Me.CBMcpSave.UseVisualStyleBackColor = False
        '
        'TxtMCPIP
        '
        Me.TxtMCPIP.AcceptsReturn = True
        Me.TxtMCPIP.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMCPIP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMCPIP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TxtMCPIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMCPIP.Location = New System.Drawing.Point(176, 60)
        Me.TxtMCPIP.MaxLength = 0
        Me.TxtMCPIP.Name = "TxtMCPIP"
        Me.TxtMCPIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMCPIP.Size = New System.Drawing.Size(216, 21)
        Me.TxtMCPIP.TabIndex = 32
        '
        'TxtNodeID
        '
        Me.TxtNodeID.AcceptsReturn = True
        Me.TxtNodeID.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNodeID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtNodeID.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TxtNodeID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtNodeID.Location = New System.Drawing.Point(176, 32)
        Me.TxtNodeID.MaxLength = 0
        Me.TxtNodeID.Name = "TxtNodeID"
        Me.TxtNodeID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNodeID.Size = New System.Drawing.Size(216, 21)
        Me.TxtNodeID.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(72, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "MCP IP Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(72, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Node ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame6)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(836, 422)
        Me._SSTab1_TabPage2.TabIndex = 1
        Me._SSTab1_TabPage2.Text = "Database"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.PictureBox4)
        Me.Frame4.Controls.Add(Me.Label15)
        Me.Frame4.Controls.Add(Me.RBCreate)
        Me.Frame4.Controls.Add(Me.CBdbExe)
        Me.Frame4.Controls.Add(Me.OpSubscriber)
        Me.Frame4.Controls.Add(Me.OpGreeting)
        Me.Frame4.Controls.Add(Me.OpPrompt)
        Me.Frame4.Controls.Add(Me.OpMsg)
        Me.Frame4.Controls.Add(Me.OpBlock)
        Me.Frame4.Controls.Add(Me.OpAll)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame4.Location = New System.Drawing.Point(16, 16)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(400, 376)
        Me.Frame4.TabIndex = 23
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Database"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox4.Location = New System.Drawing.Point(32, 32)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 49
        Me.PictureBox4.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(48, 280)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(320, 22)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "(Must reset system to rebuild)"
        '
        'RBCreate
        '
        Me.RBCreate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBCreate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RBCreate.Location = New System.Drawing.Point(32, 80)
        Me.RBCreate.Name = "RBCreate"
        Me.RBCreate.Size = New System.Drawing.Size(320, 22)
        Me.RBCreate.TabIndex = 47
        Me.RBCreate.Text = "Create new database"
        Me.RBCreate.Visible = False
        '
        'CBdbExe
        '
        Me.CBdbExe.BackColor = System.Drawing.SystemColors.Control
        Me.CBdbExe.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBdbExe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBdbExe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBdbExe.Location = New System.Drawing.Point(288, 336)
        Me.CBdbExe.Name = "CBdbExe"
        Me.CBdbExe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBdbExe.Size = New System.Drawing.Size(88, 24)
        Me.CBdbExe.TabIndex = 46
        Me.CBdbExe.Text = "Execute"
        Me.CBdbExe.UseVisualStyleBackColor = False
        '
        'OpSubscriber
        '
        Me.OpSubscriber.BackColor = System.Drawing.SystemColors.Control
        Me.OpSubscriber.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpSubscriber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSubscriber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpSubscriber.Location = New System.Drawing.Point(32, 260)
        Me.OpSubscriber.Name = "OpSubscriber"
        Me.OpSubscriber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpSubscriber.Size = New System.Drawing.Size(320, 22)
        Me.OpSubscriber.TabIndex = 29
        Me.OpSubscriber.TabStop = True
        Me.OpSubscriber.Text = "Clear All EXT and MBX"
        Me.OpSubscriber.UseVisualStyleBackColor = False
        '
        'OpGreeting
        '
        Me.OpGreeting.BackColor = System.Drawing.SystemColors.Control
        Me.OpGreeting.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpGreeting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpGreeting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpGreeting.Location = New System.Drawing.Point(32, 230)
        Me.OpGreeting.Name = "OpGreeting"
        Me.OpGreeting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpGreeting.Size = New System.Drawing.Size(320, 22)
        Me.OpGreeting.TabIndex = 28
        Me.OpGreeting.TabStop = True
        Me.OpGreeting.Text = "Clear Subscriber Greetings and Names"
        Me.OpGreeting.UseVisualStyleBackColor = False
        '
        'OpPrompt
        '
        Me.OpPrompt.BackColor = System.Drawing.SystemColors.Control
        Me.OpPrompt.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpPrompt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpPrompt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpPrompt.Location = New System.Drawing.Point(32, 170)
        Me.OpPrompt.Name = "OpPrompt"
        Me.OpPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpPrompt.Size = New System.Drawing.Size(320, 22)
        Me.OpPrompt.TabIndex = 27
        Me.OpPrompt.TabStop = True
        Me.OpPrompt.Text = "Reset Prompts, Announcments and Faxes"
        Me.OpPrompt.UseVisualStyleBackColor = False
        '
        'OpMsg
        '
        Me.OpMsg.BackColor = System.Drawing.SystemColors.Control
        Me.OpMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpMsg.Location = New System.Drawing.Point(32, 200)
        Me.OpMsg.Name = "OpMsg"
        Me.OpMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpMsg.Size = New System.Drawing.Size(320, 22)
        Me.OpMsg.TabIndex = 26
        Me.OpMsg.TabStop = True
        Me.OpMsg.Text = "Delete All Messages"
        Me.OpMsg.UseVisualStyleBackColor = False
        '
        'OpBlock
        '
        Me.OpBlock.BackColor = System.Drawing.SystemColors.Control
        Me.OpBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpBlock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpBlock.Location = New System.Drawing.Point(32, 140)
        Me.OpBlock.Name = "OpBlock"
        Me.OpBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpBlock.Size = New System.Drawing.Size(320, 22)
        Me.OpBlock.TabIndex = 25
        Me.OpBlock.TabStop = True
        Me.OpBlock.Text = "Reset Block Parameters"
        Me.OpBlock.UseVisualStyleBackColor = False
        '
        'OpAll
        '
        Me.OpAll.BackColor = System.Drawing.SystemColors.Control
        Me.OpAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpAll.Location = New System.Drawing.Point(32, 110)
        Me.OpAll.Name = "OpAll"
        Me.OpAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpAll.Size = New System.Drawing.Size(320, 22)
        Me.OpAll.TabIndex = 24
        Me.OpAll.TabStop = True
        Me.OpAll.Text = "Reset All System Data"
        Me.OpAll.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.PictureBox3)
        Me.Frame6.Controls.Add(Me.CBSavePwd)
        Me.Frame6.Controls.Add(Me.TxtConfPwd)
        Me.Frame6.Controls.Add(Me.TxtNewPwd)
        Me.Frame6.Controls.Add(Me.TxtCurPwd)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Controls.Add(Me.Label4)
        Me.Frame6.Controls.Add(Me.Label3)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame6.Location = New System.Drawing.Point(424, 16)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(400, 376)
        Me.Frame6.TabIndex = 37
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Password for database connection"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox3.Location = New System.Drawing.Point(32, 32)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 45
        Me.PictureBox3.TabStop = False
        '
        'CBSavePwd
        '
        Me.CBSavePwd.BackColor = System.Drawing.SystemColors.Control
        Me.CBSavePwd.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBSavePwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBSavePwd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBSavePwd.Location = New System.Drawing.Point(264, 168)
        Me.CBSavePwd.Name = "CBSavePwd"
        Me.CBSavePwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBSavePwd.Size = New System.Drawing.Size(88, 24)
        Me.CBSavePwd.TabIndex = 44
        Me.CBSavePwd.Text = "Save"
        Me.CBSavePwd.UseVisualStyleBackColor = False
        '
        'TxtConfPwd
        '
        Me.TxtConfPwd.AcceptsReturn = True
        Me.TxtConfPwd.BackColor = System.Drawing.SystemColors.Window
        Me.TxtConfPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtConfPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtConfPwd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtConfPwd.Location = New System.Drawing.Point(160, 140)
        Me.TxtConfPwd.MaxLength = 0
        Me.TxtConfPwd.Name = "TxtConfPwd"
        Me.TxtConfPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtConfPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtConfPwd.Size = New System.Drawing.Size(192, 21)
        Me.TxtConfPwd.TabIndex = 40
        '
        'TxtNewPwd
        '
        Me.TxtNewPwd.AcceptsReturn = True
        Me.TxtNewPwd.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNewPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtNewPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtNewPwd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtNewPwd.Location = New System.Drawing.Point(160, 110)
        Me.TxtNewPwd.MaxLength = 0
        Me.TxtNewPwd.Name = "TxtNewPwd"
        Me.TxtNewPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtNewPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNewPwd.Size = New System.Drawing.Size(192, 21)
        Me.TxtNewPwd.TabIndex = 39
        '
        'TxtCurPwd
        '
        Me.TxtCurPwd.AcceptsReturn = True
        Me.TxtCurPwd.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCurPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCurPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCurPwd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtCurPwd.Location = New System.Drawing.Point(160, 80)
        Me.TxtCurPwd.MaxLength = 0
        Me.TxtCurPwd.Name = "TxtCurPwd"
        Me.TxtCurPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtCurPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCurPwd.Size = New System.Drawing.Size(192, 21)
        Me.TxtCurPwd.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(32, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(120, 22)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Confirm password"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(32, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(120, 22)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "New password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(32, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(120, 22)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Current password"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me._Frame7_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._Frame7_1)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(836, 422)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "TTS"
        '
        '_Frame7_0
        '
        Me._Frame7_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame7_0.Controls.Add(Me.Label10)
        Me._Frame7_0.Controls.Add(Me.Label9)
        Me._Frame7_0.Controls.Add(Me.CBLangSave)
        Me._Frame7_0.Controls.Add(Me.ListLang2)
        Me._Frame7_0.Controls.Add(Me.Command2)
        Me._Frame7_0.Controls.Add(Me.Command1)
        Me._Frame7_0.Controls.Add(Me.Listlang1)
        Me._Frame7_0.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame7.SetIndex(Me._Frame7_0, CType(0, Short))
        Me._Frame7_0.Location = New System.Drawing.Point(16, 25)
        Me._Frame7_0.Name = "_Frame7_0"
        Me._Frame7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame7_0.Size = New System.Drawing.Size(400, 361)
        Me._Frame7_0.TabIndex = 47
        Me._Frame7_0.TabStop = False
        Me._Frame7_0.Text = "Select Language"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(16, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 16)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Supported language(s)"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(216, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 16)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "Licensed Language(s)"
        '
        'CBLangSave
        '
        Me.CBLangSave.BackColor = System.Drawing.SystemColors.Control
        Me.CBLangSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBLangSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBLangSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBLangSave.Location = New System.Drawing.Point(294, 328)
        Me.CBLangSave.Name = "CBLangSave"
        Me.CBLangSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBLangSave.Size = New System.Drawing.Size(88, 24)
        Me.CBLangSave.TabIndex = 52
        Me.CBLangSave.Text = "Save"
        Me.CBLangSave.UseVisualStyleBackColor = False
        '
        'ListLang2
        '
        Me.ListLang2.BackColor = System.Drawing.SystemColors.Window
        Me.ListLang2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListLang2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListLang2.ItemHeight = 15
        Me.ListLang2.Location = New System.Drawing.Point(216, 48)
        Me.ListLang2.Name = "ListLang2"
        Me.ListLang2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListLang2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListLang2.Size = New System.Drawing.Size(165, 259)
        Me.ListLang2.Sorted = True
        Me.ListLang2.TabIndex = 51
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Command2.Location = New System.Drawing.Point(187, 113)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(25, 23)
        Me.Command2.TabIndex = 50
        Me.Command2.Text = "<"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Command1.Location = New System.Drawing.Point(187, 81)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(25, 25)
        Me.Command1.TabIndex = 49
        Me.Command1.Text = ">"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Listlang1
        '
        Me.Listlang1.BackColor = System.Drawing.SystemColors.Window
        Me.Listlang1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Listlang1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Listlang1.ItemHeight = 15
        Me.Listlang1.Location = New System.Drawing.Point(16, 48)
        Me.Listlang1.Name = "Listlang1"
        Me.Listlang1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Listlang1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Listlang1.Size = New System.Drawing.Size(165, 259)
        Me.Listlang1.Sorted = True
        Me.Listlang1.TabIndex = 48
        '
        '_Frame7_1
        '
        Me._Frame7_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame7_1.Controls.Add(Me.ListDefault)
        Me._Frame7_1.Controls.Add(Me.Label6)
        Me._Frame7_1.Controls.Add(Me.Label11)
        Me._Frame7_1.Controls.Add(Me.ListNoinstall)
        Me._Frame7_1.Controls.Add(Me.Label8)
        Me._Frame7_1.Controls.Add(Me.Label7)
        Me._Frame7_1.Controls.Add(Me.BTDefault)
        Me._Frame7_1.Controls.Add(Me.ListVoice1)
        Me._Frame7_1.Controls.Add(Me.Command8)
        Me._Frame7_1.Controls.Add(Me.Command7)
        Me._Frame7_1.Controls.Add(Me.ListVoice2)
        Me._Frame7_1.Controls.Add(Me.CBVoiceSave)
        Me._Frame7_1.Controls.Add(Me.Label22)
        Me._Frame7_1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame7.SetIndex(Me._Frame7_1, CType(1, Short))
        Me._Frame7_1.Location = New System.Drawing.Point(424, 25)
        Me._Frame7_1.Name = "_Frame7_1"
        Me._Frame7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame7_1.Size = New System.Drawing.Size(400, 361)
        Me._Frame7_1.TabIndex = 54
        Me._Frame7_1.TabStop = False
        Me._Frame7_1.Text = "Select Language-Voice"
        '
        'ListDefault
        '
        Me.ListDefault.ItemHeight = 15
        Me.ListDefault.Location = New System.Drawing.Point(216, 300)
        Me.ListDefault.Name = "ListDefault"
        Me.ListDefault.Size = New System.Drawing.Size(165, 19)
        Me.ListDefault.TabIndex = 63
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(40, 320)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 18)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "(Insert TTS language "
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(16, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "Not Installed"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(216, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 16)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Selected voice(s)"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(17, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Available Voice(s)"
        '
        'BTDefault
        '
        Me.BTDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTDefault.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTDefault.Location = New System.Drawing.Point(296, 268)
        Me.BTDefault.Name = "BTDefault"
        Me.BTDefault.Size = New System.Drawing.Size(88, 24)
        Me.BTDefault.TabIndex = 64
        Me.BTDefault.Text = "Set Default"
        '
        'ListVoice1
        '
        Me.ListVoice1.BackColor = System.Drawing.SystemColors.Window
        Me.ListVoice1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListVoice1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListVoice1.ItemHeight = 15
        Me.ListVoice1.Location = New System.Drawing.Point(16, 48)
        Me.ListVoice1.Name = "ListVoice1"
        Me.ListVoice1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListVoice1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListVoice1.Size = New System.Drawing.Size(165, 124)
        Me.ListVoice1.Sorted = True
        Me.ListVoice1.TabIndex = 60
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Command8.Location = New System.Drawing.Point(187, 81)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(24, 25)
        Me.Command8.TabIndex = 59
        Me.Command8.Text = ">"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Command7.Location = New System.Drawing.Point(187, 112)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(24, 25)
        Me.Command7.TabIndex = 58
        Me.Command7.Text = "<"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'ListVoice2
        '
        Me.ListVoice2.BackColor = System.Drawing.SystemColors.Window
        Me.ListVoice2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListVoice2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListVoice2.ItemHeight = 15
        Me.ListVoice2.Location = New System.Drawing.Point(216, 48)
        Me.ListVoice2.Name = "ListVoice2"
        Me.ListVoice2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListVoice2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListVoice2.Size = New System.Drawing.Size(165, 214)
        Me.ListVoice2.Sorted = True
        Me.ListVoice2.TabIndex = 57
        '
        'CBVoiceSave
        '
        Me.CBVoiceSave.BackColor = System.Drawing.SystemColors.Control
        Me.CBVoiceSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBVoiceSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBVoiceSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CBVoiceSave.Location = New System.Drawing.Point(296, 328)
        Me.CBVoiceSave.Name = "CBVoiceSave"
        Me.CBVoiceSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBVoiceSave.Size = New System.Drawing.Size(88, 24)
        Me.CBVoiceSave.TabIndex = 56
        Me.CBVoiceSave.Text = "Save"
        Me.CBVoiceSave.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(48, 336)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 18)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "pack CD to install)"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.Controls.Add(Me.BtMCP)
        Me._SSTab1_TabPage4.Controls.Add(Me.PictureBox7)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label23)
        Me._SSTab1_TabPage4.Controls.Add(Me.ChkStatusListBox1)
        Me._SSTab1_TabPage4.Controls.Add(Me.GroupBox2)
        Me._SSTab1_TabPage4.Controls.Add(Me.LabelUMS)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label14)
        Me._SSTab1_TabPage4.Controls.Add(Me.GroupBox1)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(836, 422)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Service Status"
        '
        'BtMCP
        '
        Me.BtMCP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtMCP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtMCP.Location = New System.Drawing.Point(704, 120)
        Me.BtMCP.Name = "BtMCP"
        Me.BtMCP.Size = New System.Drawing.Size(88, 24)
        Me.BtMCP.TabIndex = 41
        Me.BtMCP.Text = "Button1"
        Me.BtMCP.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox7.Location = New System.Drawing.Point(32, 16)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.TabIndex = 40
        Me.PictureBox7.TabStop = False
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(24, 232)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 22)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Progress"
        '
        'ChkStatusListBox1
        '
        Me.ChkStatusListBox1.Enabled = False
        Me.ChkStatusListBox1.Items.AddRange(New Object() {"Start download data...", "Complete download data.", "Move IP-UMS data...", "Complete move data. "})
        Me.ChkStatusListBox1.Location = New System.Drawing.Point(19, 256)
        Me.ChkStatusListBox1.Name = "ChkStatusListBox1"
        Me.ChkStatusListBox1.Size = New System.Drawing.Size(792, 100)
        Me.ChkStatusListBox1.TabIndex = 8
        Me.ChkStatusListBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btUMS)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(528, 62)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(144, 146)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Start/Stop"
        '
        'btUMS
        '
        Me.btUMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btUMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btUMS.Location = New System.Drawing.Point(28, 61)
        Me.btUMS.Name = "btUMS"
        Me.btUMS.Size = New System.Drawing.Size(88, 24)
        Me.btUMS.TabIndex = 6
        Me.btUMS.Text = "Stop"
        '
        'LabelUMS
        '
        Me.LabelUMS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelUMS.Location = New System.Drawing.Point(264, 133)
        Me.LabelUMS.Name = "LabelUMS"
        Me.LabelUMS.Size = New System.Drawing.Size(160, 22)
        Me.LabelUMS.TabIndex = 3
        Me.LabelUMS.Text = "[Running]"
        Me.LabelUMS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(80, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 22)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "IP-UMS Service"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(19, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(485, 147)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "IP-UMS Service "
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Location = New System.Drawing.Point(32, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 31)
        Me.Panel1.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(208, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 22)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Status"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(37, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 22)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Name"
        '
        'Button1
        '
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(752, 460)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Close"
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TTS_LANG", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("seq", "seq"), New System.Data.Common.DataColumnMapping("lang_value", "lang_value"), New System.Data.Common.DataColumnMapping("lang_text", "lang_text"), New System.Data.Common.DataColumnMapping("language", "language"), New System.Data.Common.DataColumnMapping("voice", "voice"), New System.Data.Common.DataColumnMapping("default_lang", "default_lang"), New System.Data.Common.DataColumnMapping("old_lang", "old_lang"), New System.Data.Common.DataColumnMapping("default_update", "default_update")})})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@lang_value", System.Data.SqlDbType.VarChar, 5, "lang_value"), New System.Data.SqlClient.SqlParameter("@lang_text", System.Data.SqlDbType.VarChar, 15, "lang_text"), New System.Data.SqlClient.SqlParameter("@language", System.Data.SqlDbType.VarChar, 50, "language"), New System.Data.SqlClient.SqlParameter("@voice", System.Data.SqlDbType.VarChar, 20, "voice"), New System.Data.SqlClient.SqlParameter("@default_lang", System.Data.SqlDbType.Int, 4, "default_lang"), New System.Data.SqlClient.SqlParameter("@old_lang", System.Data.SqlDbType.Int, 4, "old_lang"), New System.Data.SqlClient.SqlParameter("@default_update", System.Data.SqlDbType.Int, 4, "default_update")})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "workstation id=workstation.example;packet size=4096;user id=ums;data source=""umsdb.example\SQLEXPRESS"";persist security info=False;initial catalog=IP_UMS"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT seq, lang_value, lang_text, language, voice, default_lang, old_lang, defau" & _
            "lt_update FROM IP_UMS.TTS_LANG"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'frmUMSMain
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(854, 496)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "frmUMSMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OfficeServ IP-UMS Configuration"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._Frame7_0.ResumeLayout(False)
        Me._Frame7_1.ResumeLayout(False)
        Me._SSTab1_TabPage4.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.Frame7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
