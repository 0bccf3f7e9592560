''' <summary>
''' The password dialog before the program and before a database reset. OK is True only when the
''' typed password equals the first line of AppPath\ums\bin\pwd, the file that the password tab
''' writes; with no such file no password has been set yet, and any entry passes.
''' </summary>
Public Class frmLogin
    Inherits System.Windows.Forms.Form

    Public OK As Boolean = False

    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblPassword As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblPassword.Location = New System.Drawing.Point(12, 18)
        Me.lblPassword.Size = New System.Drawing.Size(80, 20)
        Me.lblPassword.Text = "&Password:"
        Me.txtPassword.Location = New System.Drawing.Point(96, 15)
        Me.txtPassword.Size = New System.Drawing.Size(170, 20)
        Me.txtPassword.PasswordChar = "*"c
        Me.txtPassword.Name = "txtPassword"
        Me.cmdOK.Location = New System.Drawing.Point(96, 50)
        Me.cmdOK.Size = New System.Drawing.Size(80, 25)
        Me.cmdOK.Text = "OK"
        Me.cmdOK.Name = "cmdOK"
        Me.cmdCancel.Location = New System.Drawing.Point(186, 50)
        Me.cmdCancel.Size = New System.Drawing.Size(80, 25)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(280, 88)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPassword, Me.txtPassword, Me.cmdOK, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.Name = "frmLogin"
        Me.ResumeLayout(False)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim sAppPath As String = Space(1024)
        Dim nLength As Integer
        Dim sPwdFile As String

        ' Main reads AppPath only after the login, so it is read here the same way.
        nLength = GetProfileString("OfficeServIPUMS", "AppPath", "C:\Program Files\Quavilor Electronics\OfficeServ IP-UMS\", sAppPath, 1024)
        sPwdFile = sAppPath.Substring(0, nLength) & "\ums\bin\pwd"

        ' A wrong password closes the dialog with OK False, as Cancel does.
        OK = Not File.Exists(sPwdFile) OrElse File.ReadAllText(sPwdFile).Split(New Char() {ControlChars.Cr, ControlChars.Lf})(0) = txtPassword.Text
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        OK = False
        Me.Close()
    End Sub

End Class
