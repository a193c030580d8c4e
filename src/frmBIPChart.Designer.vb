Partial Class frmBIPChart
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cbPlayers As System.Windows.Forms.ComboBox
    Friend WithEvents pbGB As System.Windows.Forms.PictureBox
    Friend WithEvents pbFly As System.Windows.Forms.PictureBox
    Friend WithEvents pbPop As System.Windows.Forms.PictureBox
    Friend WithEvents pbLD As System.Windows.Forms.PictureBox
    Friend WithEvents pbTotals As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cbHitters As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cbPitchers As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBIPChart))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbPlayers = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pbGB = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pbFly = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.pbPop = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.pbLD = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.pbTotals = New System.Windows.Forms.PictureBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cbHitters = New System.Windows.Forms.RadioButton()
        Me.cbPitchers = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pbFly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.pbPop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.pbLD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.pbTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbPlayers)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Player"
        '
        'cbPlayers
        '
        Me.cbPlayers.Location = New System.Drawing.Point(8, 16)
        Me.cbPlayers.Name = "cbPlayers"
        Me.cbPlayers.Size = New System.Drawing.Size(200, 21)
        Me.cbPlayers.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pbGB)
        Me.GroupBox2.Location = New System.Drawing.Point(312, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 240)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ground Balls"
        '
        'pbGB
        '
        Me.pbGB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbGB.Image = CType(resources.GetObject("pbGB.Image"), System.Drawing.Image)
        Me.pbGB.Location = New System.Drawing.Point(16, 24)
        Me.pbGB.Name = "pbGB"
        Me.pbGB.Size = New System.Drawing.Size(224, 200)
        Me.pbGB.TabIndex = 0
        Me.pbGB.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.pbFly)
        Me.GroupBox3.Location = New System.Drawing.Point(576, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(256, 240)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fly Balls"
        '
        'pbFly
        '
        Me.pbFly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbFly.Image = CType(resources.GetObject("pbFly.Image"), System.Drawing.Image)
        Me.pbFly.Location = New System.Drawing.Point(16, 24)
        Me.pbFly.Name = "pbFly"
        Me.pbFly.Size = New System.Drawing.Size(224, 200)
        Me.pbFly.TabIndex = 0
        Me.pbFly.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.pbPop)
        Me.GroupBox4.Location = New System.Drawing.Point(312, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(256, 240)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pop Ups"
        '
        'pbPop
        '
        Me.pbPop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbPop.Image = CType(resources.GetObject("pbPop.Image"), System.Drawing.Image)
        Me.pbPop.Location = New System.Drawing.Point(16, 24)
        Me.pbPop.Name = "pbPop"
        Me.pbPop.Size = New System.Drawing.Size(224, 200)
        Me.pbPop.TabIndex = 0
        Me.pbPop.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.pbLD)
        Me.GroupBox5.Location = New System.Drawing.Point(576, 264)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(256, 240)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Line Drives"
        '
        'pbLD
        '
        Me.pbLD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbLD.Image = CType(resources.GetObject("pbLD.Image"), System.Drawing.Image)
        Me.pbLD.Location = New System.Drawing.Point(16, 24)
        Me.pbLD.Name = "pbLD"
        Me.pbLD.Size = New System.Drawing.Size(224, 200)
        Me.pbLD.TabIndex = 0
        Me.pbLD.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Controls.Add(Me.pbTotals)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 134)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(288, 272)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Totals"
        '
        'pbTotals
        '
        Me.pbTotals.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbTotals.Image = CType(resources.GetObject("pbTotals.Image"), System.Drawing.Image)
        Me.pbTotals.Location = New System.Drawing.Point(24, 40)
        Me.pbTotals.Name = "pbTotals"
        Me.pbTotals.Size = New System.Drawing.Size(236, 211)
        Me.pbTotals.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbTotals.TabIndex = 0
        Me.pbTotals.TabStop = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "E&xit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4})
        Me.MenuItem3.Text = "&Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "&About"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 515)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(840, 22)
        Me.StatusBar1.TabIndex = 6
        Me.StatusBar1.Text = "Ready"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Text = "Ready"
        Me.StatusBarPanel1.Width = 823
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(130, 480)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(176, 23)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://baseballblog.example"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(16, 480)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(108, 23)
        Me.LinkLabel2.TabIndex = 9
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Baseball Prospectus"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cbHitters)
        Me.GroupBox7.Controls.Add(Me.cbPitchers)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(216, 48)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Type"
        '
        'cbHitters
        '
        Me.cbHitters.Checked = True
        Me.cbHitters.Location = New System.Drawing.Point(24, 16)
        Me.cbHitters.Name = "cbHitters"
        Me.cbHitters.Size = New System.Drawing.Size(80, 24)
        Me.cbHitters.TabIndex = 1
        Me.cbHitters.TabStop = True
        Me.cbHitters.Text = "Hitters"
        '
        'cbPitchers
        '
        Me.cbPitchers.Location = New System.Drawing.Point(112, 16)
        Me.cbPitchers.Name = "cbPitchers"
        Me.cbPitchers.Size = New System.Drawing.Size(88, 24)
        Me.cbPitchers.TabIndex = 0
        Me.cbPitchers.Text = "Pitchers"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 409)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(291, 53)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Type the first character of the last name of the player you wish to view. Use the " & _
            "radio buttons above to switch between hitters and pitchers. BABIP includes all b" & _
            "atted balls, even homeruns."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(96, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Grid Display"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmBIPChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(840, 537)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmBIPChart"
        Me.Text = "Balls In Play Chart"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.pbGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.pbFly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.pbPop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.pbLD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.pbTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
