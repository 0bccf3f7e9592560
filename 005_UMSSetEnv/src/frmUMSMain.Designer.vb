<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmUMSMain
	Inherits System.Windows.Forms.Form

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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents txtLicenseValue As System.Windows.Forms.TextBox
	Friend WithEvents ListNoinstall As System.Windows.Forms.ListBox
	Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
	Friend WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
	Friend WithEvents txtRevTTSPort As System.Windows.Forms.TextBox
	Friend WithEvents txtRevSoftPhoneCount As System.Windows.Forms.TextBox
	Friend WithEvents txtRevUMSCount As System.Windows.Forms.TextBox
	Friend WithEvents txtRevMacAddr As System.Windows.Forms.TextBox
	Friend WithEvents txtRevMacType As System.Windows.Forms.TextBox
	Friend WithEvents txtLicenseType As System.Windows.Forms.TextBox
	Friend WithEvents txtRevCallCount As System.Windows.Forms.TextBox
	Friend WithEvents chkRevTTSPort As System.Windows.Forms.CheckBox
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents chkRevFaxRecvUse As System.Windows.Forms.CheckBox
	Friend WithEvents chkRevFaxSendUse As System.Windows.Forms.CheckBox
	Friend WithEvents Line1 As System.Windows.Forms.Label
	Friend WithEvents lblRevMacAddr As System.Windows.Forms.Label
	Friend WithEvents lblRevMacType As System.Windows.Forms.Label
	Friend WithEvents lblRevLicenseType As System.Windows.Forms.Label
	Friend WithEvents lblRevCallCount As System.Windows.Forms.Label
	Friend WithEvents lblRevTTSLangCount As System.Windows.Forms.Label
	Friend WithEvents lblRevSoftPhoneCount As System.Windows.Forms.Label
	Friend WithEvents lblRevUMSCount As System.Windows.Forms.Label
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents ButtonTestWebDAV As System.Windows.Forms.Button
	Friend WithEvents ButtonLANSetting As System.Windows.Forms.Button
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents ButtonCheckWinInfo As System.Windows.Forms.Button
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents BTSaveEmailAccount As System.Windows.Forms.Button
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents CBSavePwd As System.Windows.Forms.Button
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents _Frame7_0 As System.Windows.Forms.GroupBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents CBLangSave As System.Windows.Forms.Button
	Friend WithEvents Command2 As System.Windows.Forms.Button
	Friend WithEvents Command1 As System.Windows.Forms.Button
	Friend WithEvents _Frame7_1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents BTDefault As System.Windows.Forms.Button
	Friend WithEvents Command8 As System.Windows.Forms.Button
	Friend WithEvents Command7 As System.Windows.Forms.Button
	Friend WithEvents CBVoiceSave As System.Windows.Forms.Button
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Frame7 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
End Class
