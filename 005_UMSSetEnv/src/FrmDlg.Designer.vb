Partial Public Class FrmDlg
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btYes As System.Windows.Forms.Button
    Friend WithEvents btNo As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmDlg))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btYes = New System.Windows.Forms.Button
        Me.btNo = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'btYes
        '
        Me.btYes.AccessibleDescription = resources.GetString("btYes.AccessibleDescription")
        Me.btYes.AccessibleName = resources.GetString("btYes.AccessibleName")
        Me.btYes.Anchor = CType(resources.GetObject("btYes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btYes.BackgroundImage = CType(resources.GetObject("btYes.BackgroundImage"), System.Drawing.Image)
        Me.btYes.Dock = CType(resources.GetObject("btYes.Dock"), System.Windows.Forms.DockStyle)
        Me.btYes.Enabled = CType(resources.GetObject("btYes.Enabled"), Boolean)
        Me.btYes.FlatStyle = CType(resources.GetObject("btYes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btYes.Font = CType(resources.GetObject("btYes.Font"), System.Drawing.Font)
        Me.btYes.Image = CType(resources.GetObject("btYes.Image"), System.Drawing.Image)
        Me.btYes.ImageAlign = CType(resources.GetObject("btYes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btYes.ImageIndex = CType(resources.GetObject("btYes.ImageIndex"), Integer)
        Me.btYes.ImeMode = CType(resources.GetObject("btYes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btYes.Location = CType(resources.GetObject("btYes.Location"), System.Drawing.Point)
        Me.btYes.Name = "btYes"
        Me.btYes.RightToLeft = CType(resources.GetObject("btYes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btYes.Size = CType(resources.GetObject("btYes.Size"), System.Drawing.Size)
        Me.btYes.TabIndex = CType(resources.GetObject("btYes.TabIndex"), Integer)
        Me.btYes.Text = resources.GetString("btYes.Text")
        Me.btYes.TextAlign = CType(resources.GetObject("btYes.TextAlign"), System.Drawing.ContentAlignment)
        Me.btYes.Visible = CType(resources.GetObject("btYes.Visible"), Boolean)
        '
        'btNo
        '
        Me.btNo.AccessibleDescription = resources.GetString("btNo.AccessibleDescription")
        Me.btNo.AccessibleName = resources.GetString("btNo.AccessibleName")
        Me.btNo.Anchor = CType(resources.GetObject("btNo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btNo.BackgroundImage = CType(resources.GetObject("btNo.BackgroundImage"), System.Drawing.Image)
        Me.btNo.Dock = CType(resources.GetObject("btNo.Dock"), System.Windows.Forms.DockStyle)
        Me.btNo.Enabled = CType(resources.GetObject("btNo.Enabled"), Boolean)
        Me.btNo.FlatStyle = CType(resources.GetObject("btNo.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btNo.Font = CType(resources.GetObject("btNo.Font"), System.Drawing.Font)
        Me.btNo.Image = CType(resources.GetObject("btNo.Image"), System.Drawing.Image)
        Me.btNo.ImageAlign = CType(resources.GetObject("btNo.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btNo.ImageIndex = CType(resources.GetObject("btNo.ImageIndex"), Integer)
        Me.btNo.ImeMode = CType(resources.GetObject("btNo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btNo.Location = CType(resources.GetObject("btNo.Location"), System.Drawing.Point)
        Me.btNo.Name = "btNo"
        Me.btNo.RightToLeft = CType(resources.GetObject("btNo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btNo.Size = CType(resources.GetObject("btNo.Size"), System.Drawing.Size)
        Me.btNo.TabIndex = CType(resources.GetObject("btNo.TabIndex"), Integer)
        Me.btNo.Text = resources.GetString("btNo.Text")
        Me.btNo.TextAlign = CType(resources.GetObject("btNo.TextAlign"), System.Drawing.ContentAlignment)
        Me.btNo.Visible = CType(resources.GetObject("btNo.Visible"), Boolean)
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        '
        'FrmDlg
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btNo)
        Me.Controls.Add(Me.btYes)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "FrmDlg"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
