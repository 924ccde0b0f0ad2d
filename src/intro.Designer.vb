<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class intro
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(intro))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tmrLoadLogos = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblRadio = New System.Windows.Forms.Label
        Me.lblLiveTV = New System.Windows.Forms.Label
        Me.btnLearning = New System.Windows.Forms.Button
        Me.btnOnDemand = New System.Windows.Forms.Button
        Me.btnInternetRadio = New System.Windows.Forms.Button
        Me.btnInternetTV = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.SoundPlayer = New AxWMPLib.AxWindowsMediaPlayer
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrLoadLogos
        '
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(775, 383)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 23)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "LEARNING"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(548, 383)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 23)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "ON DEMAND"
        '
        'lblRadio
        '
        Me.lblRadio.BackColor = System.Drawing.Color.Transparent
        Me.lblRadio.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRadio.ForeColor = System.Drawing.Color.White
        Me.lblRadio.Location = New System.Drawing.Point(306, 383)
        Me.lblRadio.Name = "lblRadio"
        Me.lblRadio.Size = New System.Drawing.Size(176, 23)
        Me.lblRadio.TabIndex = 30
        Me.lblRadio.Text = "INTERNET RADIO"
        '
        'lblLiveTV
        '
        Me.lblLiveTV.BackColor = System.Drawing.Color.Transparent
        Me.lblLiveTV.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveTV.ForeColor = System.Drawing.Color.White
        Me.lblLiveTV.Location = New System.Drawing.Point(115, 383)
        Me.lblLiveTV.Name = "lblLiveTV"
        Me.lblLiveTV.Size = New System.Drawing.Size(138, 23)
        Me.lblLiveTV.TabIndex = 29
        Me.lblLiveTV.Text = "INTERNET TV"
        '
        'btnLearning
        '
        Me.btnLearning.BackColor = System.Drawing.Color.White
        Me.btnLearning.Enabled = False
        Me.btnLearning.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLearning.Image = CType(resources.GetObject("btnLearning.Image"), System.Drawing.Image)
        Me.btnLearning.Location = New System.Drawing.Point(751, 231)
        Me.btnLearning.Name = "btnLearning"
        Me.btnLearning.Size = New System.Drawing.Size(136, 136)
        Me.btnLearning.TabIndex = 25
        Me.btnLearning.UseVisualStyleBackColor = False
        '
        'btnOnDemand
        '
        Me.btnOnDemand.BackColor = System.Drawing.Color.White
        Me.btnOnDemand.Enabled = False
        Me.btnOnDemand.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOnDemand.Image = CType(resources.GetObject("btnOnDemand.Image"), System.Drawing.Image)
        Me.btnOnDemand.Location = New System.Drawing.Point(540, 231)
        Me.btnOnDemand.Name = "btnOnDemand"
        Me.btnOnDemand.Size = New System.Drawing.Size(136, 136)
        Me.btnOnDemand.TabIndex = 24
        Me.btnOnDemand.UseVisualStyleBackColor = False
        '
        'btnInternetRadio
        '
        Me.btnInternetRadio.BackColor = System.Drawing.Color.White
        Me.btnInternetRadio.Enabled = False
        Me.btnInternetRadio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnInternetRadio.Image = CType(resources.GetObject("btnInternetRadio.Image"), System.Drawing.Image)
        Me.btnInternetRadio.Location = New System.Drawing.Point(324, 231)
        Me.btnInternetRadio.Name = "btnInternetRadio"
        Me.btnInternetRadio.Size = New System.Drawing.Size(136, 136)
        Me.btnInternetRadio.TabIndex = 23
        Me.btnInternetRadio.UseVisualStyleBackColor = False
        '
        'btnInternetTV
        '
        Me.btnInternetTV.BackColor = System.Drawing.Color.White
        Me.btnInternetTV.Enabled = False
        Me.btnInternetTV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInternetTV.Image = CType(resources.GetObject("btnInternetTV.Image"), System.Drawing.Image)
        Me.btnInternetTV.Location = New System.Drawing.Point(119, 231)
        Me.btnInternetTV.Name = "btnInternetTV"
        Me.btnInternetTV.Size = New System.Drawing.Size(136, 136)
        Me.btnInternetTV.TabIndex = 22
        Me.btnInternetTV.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.White
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Navy
        Me.ProgressBar1.Location = New System.Drawing.Point(207, 465)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(596, 10)
        Me.ProgressBar1.TabIndex = 21
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(353, 117)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(299, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(185, 523)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(641, 52)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "KEYBOARD SHORTCUTS: Use the Arrow Keys for Navigation, Enter=Select Item, f = Fu" & _
            "llscreen, ESC= Exit Screen/Menu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 714)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1018, 22)
        Me.StatusStrip1.TabIndex = 40
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'SoundPlayer
        '
        Me.SoundPlayer.Enabled = True
        Me.SoundPlayer.Location = New System.Drawing.Point(569, 24)
        Me.SoundPlayer.Name = "SoundPlayer"
        Me.SoundPlayer.OcxState = CType(resources.GetObject("SoundPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SoundPlayer.Size = New System.Drawing.Size(413, 67)
        Me.SoundPlayer.TabIndex = 41
        Me.SoundPlayer.Visible = False
        '
        'intro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = My.Resources.Resources.background2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.SoundPlayer)
        Me.Controls.Add(Me.btnInternetRadio)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLiveTV)
        Me.Controls.Add(Me.btnInternetTV)
        Me.Controls.Add(Me.btnLearning)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblRadio)
        Me.Controls.Add(Me.btnOnDemand)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "intro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Free IPTV Player - www.tvportal.example 2.0"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrLoadLogos As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRadio As System.Windows.Forms.Label
    Friend WithEvents lblLiveTV As System.Windows.Forms.Label
    Friend WithEvents btnLearning As System.Windows.Forms.Button
    Friend WithEvents btnOnDemand As System.Windows.Forms.Button
    Friend WithEvents btnInternetRadio As System.Windows.Forms.Button
    Friend WithEvents btnInternetTV As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SoundPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel

End Class
