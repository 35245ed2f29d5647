<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLauncher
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLauncher))
        Me.pnlLevels = New System.Windows.Forms.Panel()
        Me.pic10 = New System.Windows.Forms.PictureBox()
        Me.pic9 = New System.Windows.Forms.PictureBox()
        Me.pic8 = New System.Windows.Forms.PictureBox()
        Me.pic7 = New System.Windows.Forms.PictureBox()
        Me.pic6 = New System.Windows.Forms.PictureBox()
        Me.pic5 = New System.Windows.Forms.PictureBox()
        Me.pic4 = New System.Windows.Forms.PictureBox()
        Me.pic3 = New System.Windows.Forms.PictureBox()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnWebsite = New System.Windows.Forms.Button()
        Me.btnMusic = New System.Windows.Forms.Button()
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDirectX = New System.Windows.Forms.Button()
        Me.pnlLevels.SuspendLayout()
        CType(Me.pic10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlLevels
        '
        Me.pnlLevels.AutoScroll = True
        Me.pnlLevels.AutoScrollMargin = New System.Drawing.Size(3, 3)
        Me.pnlLevels.BackColor = System.Drawing.Color.Transparent
        Me.pnlLevels.Controls.Add(Me.pic10)
        Me.pnlLevels.Controls.Add(Me.pic9)
        Me.pnlLevels.Controls.Add(Me.pic8)
        Me.pnlLevels.Controls.Add(Me.pic7)
        Me.pnlLevels.Controls.Add(Me.pic6)
        Me.pnlLevels.Controls.Add(Me.pic5)
        Me.pnlLevels.Controls.Add(Me.pic4)
        Me.pnlLevels.Controls.Add(Me.pic3)
        Me.pnlLevels.Controls.Add(Me.pic2)
        Me.pnlLevels.Controls.Add(Me.pic1)
        Me.pnlLevels.Location = New System.Drawing.Point(8, 250)
        Me.pnlLevels.Name = "pnlLevels"
        Me.pnlLevels.Size = New System.Drawing.Size(618, 145)
        Me.pnlLevels.TabIndex = 0
        '
        'pic10
        '
        Me.pic10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic10.Location = New System.Drawing.Point(3, 3)
        Me.pic10.Margin = New System.Windows.Forms.Padding(0)
        Me.pic10.Name = "pic10"
        Me.pic10.Size = New System.Drawing.Size(120, 120)
        Me.pic10.TabIndex = 16
        Me.pic10.TabStop = False
        Me.pic10.Visible = False
        '
        'pic9
        '
        Me.pic9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic9.Location = New System.Drawing.Point(3, 3)
        Me.pic9.Margin = New System.Windows.Forms.Padding(0)
        Me.pic9.Name = "pic9"
        Me.pic9.Size = New System.Drawing.Size(120, 120)
        Me.pic9.TabIndex = 15
        Me.pic9.TabStop = False
        Me.pic9.Visible = False
        '
        'pic8
        '
        Me.pic8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic8.Location = New System.Drawing.Point(3, 3)
        Me.pic8.Margin = New System.Windows.Forms.Padding(0)
        Me.pic8.Name = "pic8"
        Me.pic8.Size = New System.Drawing.Size(120, 120)
        Me.pic8.TabIndex = 14
        Me.pic8.TabStop = False
        Me.pic8.Visible = False
        '
        'pic7
        '
        Me.pic7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic7.Location = New System.Drawing.Point(3, 3)
        Me.pic7.Margin = New System.Windows.Forms.Padding(0)
        Me.pic7.Name = "pic7"
        Me.pic7.Size = New System.Drawing.Size(120, 120)
        Me.pic7.TabIndex = 13
        Me.pic7.TabStop = False
        Me.pic7.Visible = False
        '
        'pic6
        '
        Me.pic6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic6.Location = New System.Drawing.Point(3, 3)
        Me.pic6.Margin = New System.Windows.Forms.Padding(0)
        Me.pic6.Name = "pic6"
        Me.pic6.Size = New System.Drawing.Size(120, 120)
        Me.pic6.TabIndex = 12
        Me.pic6.TabStop = False
        Me.pic6.Visible = False
        '
        'pic5
        '
        Me.pic5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic5.Location = New System.Drawing.Point(3, 3)
        Me.pic5.Margin = New System.Windows.Forms.Padding(0)
        Me.pic5.Name = "pic5"
        Me.pic5.Size = New System.Drawing.Size(120, 120)
        Me.pic5.TabIndex = 11
        Me.pic5.TabStop = False
        Me.pic5.Visible = False
        '
        'pic4
        '
        Me.pic4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic4.Location = New System.Drawing.Point(3, 3)
        Me.pic4.Margin = New System.Windows.Forms.Padding(0)
        Me.pic4.Name = "pic4"
        Me.pic4.Size = New System.Drawing.Size(120, 120)
        Me.pic4.TabIndex = 10
        Me.pic4.TabStop = False
        Me.pic4.Visible = False
        '
        'pic3
        '
        Me.pic3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic3.Location = New System.Drawing.Point(3, 3)
        Me.pic3.Margin = New System.Windows.Forms.Padding(0)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(120, 120)
        Me.pic3.TabIndex = 9
        Me.pic3.TabStop = False
        Me.pic3.Visible = False
        '
        'pic2
        '
        Me.pic2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic2.Location = New System.Drawing.Point(3, 3)
        Me.pic2.Margin = New System.Windows.Forms.Padding(0)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(120, 120)
        Me.pic2.TabIndex = 8
        Me.pic2.TabStop = False
        Me.pic2.Visible = False
        '
        'pic1
        '
        Me.pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic1.Location = New System.Drawing.Point(3, 3)
        Me.pic1.Margin = New System.Windows.Forms.Padding(0)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(120, 120)
        Me.pic1.TabIndex = 7
        Me.pic1.TabStop = False
        Me.pic1.Visible = False
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblSelect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelect.ForeColor = System.Drawing.Color.Silver
        Me.lblSelect.Location = New System.Drawing.Point(12, 230)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(143, 16)
        Me.lblSelect.TabIndex = 1
        Me.lblSelect.Text = "Select level to play..."
        '
        'btnClose
        '
        Me.btnClose.AutoSize = True
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnClose.FlatAppearance.BorderSize = 2
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Silver
        Me.btnClose.Location = New System.Drawing.Point(538, 407)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 32)
        Me.btnClose.TabIndex = 3
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Close"
        Me.ToolTip.SetToolTip(Me.btnClose, "Exit")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnWebsite
        '
        Me.btnWebsite.AutoSize = True
        Me.btnWebsite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWebsite.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnWebsite.FlatAppearance.BorderSize = 2
        Me.btnWebsite.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnWebsite.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnWebsite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWebsite.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWebsite.ForeColor = System.Drawing.Color.Silver
        Me.btnWebsite.Location = New System.Drawing.Point(11, 407)
        Me.btnWebsite.Name = "btnWebsite"
        Me.btnWebsite.Size = New System.Drawing.Size(88, 32)
        Me.btnWebsite.TabIndex = 1
        Me.btnWebsite.TabStop = False
        Me.btnWebsite.Text = "Website"
        Me.ToolTip.SetToolTip(Me.btnWebsite, "View game website")
        Me.btnWebsite.UseVisualStyleBackColor = True
        '
        'btnMusic
        '
        Me.btnMusic.AutoSize = True
        Me.btnMusic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMusic.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnMusic.FlatAppearance.BorderSize = 2
        Me.btnMusic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnMusic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnMusic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMusic.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMusic.ForeColor = System.Drawing.Color.Silver
        Me.btnMusic.Location = New System.Drawing.Point(444, 407)
        Me.btnMusic.Name = "btnMusic"
        Me.btnMusic.Size = New System.Drawing.Size(88, 32)
        Me.btnMusic.TabIndex = 2
        Me.btnMusic.TabStop = False
        Me.btnMusic.Text = "Quiet"
        Me.ToolTip.SetToolTip(Me.btnMusic, "Turn on/off music")
        Me.btnMusic.UseVisualStyleBackColor = True
        '
        'btnPlay
        '
        Me.btnPlay.FlatAppearance.BorderSize = 2
        Me.btnPlay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPlay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlay.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlay.ForeColor = System.Drawing.Color.Silver
        Me.btnPlay.Location = New System.Drawing.Point(138, 270)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(364, 102)
        Me.btnPlay.TabIndex = 6
        Me.btnPlay.Text = "PLAY"
        Me.btnPlay.UseVisualStyleBackColor = True
        Me.btnPlay.Visible = False
        '
        'btnDirectX
        '
        Me.btnDirectX.AutoSize = True
        Me.btnDirectX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDirectX.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnDirectX.FlatAppearance.BorderSize = 2
        Me.btnDirectX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnDirectX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnDirectX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDirectX.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDirectX.ForeColor = System.Drawing.Color.Silver
        Me.btnDirectX.Location = New System.Drawing.Point(105, 407)
        Me.btnDirectX.Name = "btnDirectX"
        Me.btnDirectX.Size = New System.Drawing.Size(88, 32)
        Me.btnDirectX.TabIndex = 7
        Me.btnDirectX.TabStop = False
        Me.btnDirectX.Text = "DirectX"
        Me.ToolTip.SetToolTip(Me.btnDirectX, "Update Microsoft DirectX")
        Me.btnDirectX.UseVisualStyleBackColor = True
        '
        'frmLauncher
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(634, 451)
        Me.Controls.Add(Me.btnDirectX)
        Me.Controls.Add(Me.btnMusic)
        Me.Controls.Add(Me.btnWebsite)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.pnlLevels)
        Me.Controls.Add(Me.btnPlay)
        Me.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLauncher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Launcher"
        Me.pnlLevels.ResumeLayout(False)
        CType(Me.pic10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlLevels As System.Windows.Forms.Panel
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnWebsite As System.Windows.Forms.Button
    Friend WithEvents btnMusic As System.Windows.Forms.Button
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic8 As System.Windows.Forms.PictureBox
    Friend WithEvents pic7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic10 As System.Windows.Forms.PictureBox
    Friend WithEvents pic9 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDirectX As System.Windows.Forms.Button

End Class
