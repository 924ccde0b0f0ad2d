<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class internettv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(internettv))
        Me.InternettvPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.lstCategory = New System.Windows.Forms.ListBox()
        Me.lstSubCategory = New System.Windows.Forms.ListBox()
        Me.lstItem = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblChannelName = New System.Windows.Forms.Label()
        Me.lblLongname = New System.Windows.Forms.Label()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtkey = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.pnlGuide = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.InternettvPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGuide.SuspendLayout()
        Me.SuspendLayout()
        '
        'InternettvPlayer
        '
        Me.InternettvPlayer.Enabled = True
        Me.InternettvPlayer.Location = New System.Drawing.Point(0, 0)
        Me.InternettvPlayer.Name = "InternettvPlayer"
        Me.InternettvPlayer.OcxState = CType(resources.GetObject("InternettvPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.InternettvPlayer.Size = New System.Drawing.Size(1020, 711)
        Me.InternettvPlayer.TabIndex = 2
        '
        'lstCategory
        '
        Me.lstCategory.BackColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lstCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCategory.ForeColor = System.Drawing.Color.White
        Me.lstCategory.ItemHeight = 25
        Me.lstCategory.Location = New System.Drawing.Point(3, 88)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(152, 304)
        Me.lstCategory.TabIndex = 6
        '
        'lstSubCategory
        '
        Me.lstSubCategory.BackColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lstSubCategory.Enabled = False
        Me.lstSubCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSubCategory.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lstSubCategory.ItemHeight = 25
        Me.lstSubCategory.Location = New System.Drawing.Point(161, 88)
        Me.lstSubCategory.Name = "lstSubCategory"
        Me.lstSubCategory.Size = New System.Drawing.Size(176, 304)
        Me.lstSubCategory.TabIndex = 7
        '
        'lstItem
        '
        Me.lstItem.BackColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lstItem.Enabled = False
        Me.lstItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstItem.ForeColor = System.Drawing.Color.White
        Me.lstItem.ItemHeight = 25
        Me.lstItem.Location = New System.Drawing.Point(343, 88)
        Me.lstItem.Name = "lstItem"
        Me.lstItem.Size = New System.Drawing.Size(603, 304)
        Me.lstItem.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(161, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 24)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "SubCategory"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 24)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Category"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(339, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 24)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Channel"
        '
        'lblChannelName
        '
        Me.lblChannelName.BackColor = System.Drawing.Color.Transparent
        Me.lblChannelName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannelName.ForeColor = System.Drawing.Color.White
        Me.lblChannelName.Location = New System.Drawing.Point(161, 412)
        Me.lblChannelName.Name = "lblChannelName"
        Me.lblChannelName.Size = New System.Drawing.Size(291, 24)
        Me.lblChannelName.TabIndex = 15
        Me.lblChannelName.Text = "FreeIPTV"
        '
        'lblLongname
        '
        Me.lblLongname.BackColor = System.Drawing.Color.Transparent
        Me.lblLongname.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongname.ForeColor = System.Drawing.Color.White
        Me.lblLongname.Location = New System.Drawing.Point(161, 449)
        Me.lblLongname.Name = "lblLongname"
        Me.lblLongname.Size = New System.Drawing.Size(279, 24)
        Me.lblLongname.TabIndex = 16
        Me.lblLongname.Text = "Intro Channel"
        '
        'lblURL
        '
        Me.lblURL.BackColor = System.Drawing.Color.Transparent
        Me.lblURL.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURL.ForeColor = System.Drawing.Color.White
        Me.lblURL.Location = New System.Drawing.Point(161, 489)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(254, 24)
        Me.lblURL.TabIndex = 17
        Me.lblURL.Text = "http://www.channelhub.example"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 714)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1020, 22)
        Me.StatusStrip1.TabIndex = 20
        Me.StatusStrip1.Text = "statusbar"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(458, 397)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(467, 132)
        Me.lblDescription.TabIndex = 21
        '
        'txtkey
        '
        Me.txtkey.BackColor = System.Drawing.Color.Black
        Me.txtkey.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtkey.ForeColor = System.Drawing.Color.Transparent
        Me.txtkey.Location = New System.Drawing.Point(0, 0)
        Me.txtkey.Multiline = True
        Me.txtkey.Name = "txtkey"
        Me.txtkey.ReadOnly = True
        Me.txtkey.Size = New System.Drawing.Size(10, 10)
        Me.txtkey.TabIndex = 22
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(648, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(298, 72)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(7, 406)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(136, 104)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 13
        Me.imgLogo.TabStop = False
        '
        'pnlGuide
        '
        Me.pnlGuide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlGuide.Controls.Add(Me.Label4)
        Me.pnlGuide.Controls.Add(Me.lblURL)
        Me.pnlGuide.Controls.Add(Me.lblLongname)
        Me.pnlGuide.Controls.Add(Me.lblChannelName)
        Me.pnlGuide.Controls.Add(Me.PictureBox1)
        Me.pnlGuide.Controls.Add(Me.lblDescription)
        Me.pnlGuide.Controls.Add(Me.imgLogo)
        Me.pnlGuide.Controls.Add(Me.lstItem)
        Me.pnlGuide.Controls.Add(Me.Label3)
        Me.pnlGuide.Controls.Add(Me.Label2)
        Me.pnlGuide.Controls.Add(Me.Label1)
        Me.pnlGuide.Controls.Add(Me.lstCategory)
        Me.pnlGuide.Controls.Add(Me.lstSubCategory)
        Me.pnlGuide.Location = New System.Drawing.Point(32, 57)
        Me.pnlGuide.Name = "pnlGuide"
        Me.pnlGuide.Size = New System.Drawing.Size(954, 599)
        Me.pnlGuide.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(144, 543)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(641, 52)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "KEYBOARD SHORTCUTS: Use the Arrow Keys for Navigation, Enter=Select Item, f = Fullscreen, ESC= Exit Screen/Menu"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'internettv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = My.Resources.background2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1020, 736)
        Me.Controls.Add(Me.pnlGuide)
        Me.Controls.Add(Me.txtkey)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.InternettvPlayer)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "internettv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FreeIPTV Internet TV Player"
        CType(Me.InternettvPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGuide.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstCategory As System.Windows.Forms.ListBox
    Friend WithEvents lstSubCategory As System.Windows.Forms.ListBox
    Friend WithEvents lstItem As System.Windows.Forms.ListBox
    Friend WithEvents InternettvPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblChannelName As System.Windows.Forms.Label
    Friend WithEvents lblLongname As System.Windows.Forms.Label
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlGuide As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtkey As System.Windows.Forms.TextBox
End Class
