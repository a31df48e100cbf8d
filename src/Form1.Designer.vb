Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.savOut = New System.Windows.Forms.SaveFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDiv1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCoords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSAMP = New System.Windows.Forms.LinkLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.picSaSat = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picLSSat = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.picLS = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picSfSat = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picLvSat = New System.Windows.Forms.PictureBox()
        Me.picLVHy = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnOutline = New System.Windows.Forms.Button()
        Me.radOutlineNo = New System.Windows.Forms.RadioButton()
        Me.radOutlineYes = New System.Windows.Forms.RadioButton()
        Me.btnCopyKey = New System.Windows.Forms.Button()
        Me.btnSaveKey = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpASV = New System.Windows.Forms.GroupBox()
        Me.txtASV = New System.Windows.Forms.TextBox()
        Me.cmsCCP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.radSatellite = New System.Windows.Forms.RadioButton()
        Me.radHybrid = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radLVMap = New System.Windows.Forms.RadioButton()
        Me.radSFMap = New System.Windows.Forms.RadioButton()
        Me.radLSMap = New System.Windows.Forms.RadioButton()
        Me.radSAMap = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numLineThickness = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.trkLineTransparency = New System.Windows.Forms.TrackBar()
        Me.btnLineColor = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.numMinZ = New System.Windows.Forms.NumericUpDown()
        Me.numMaxZ = New System.Windows.Forms.NumericUpDown()
        Me.chkBelow = New System.Windows.Forms.CheckBox()
        Me.chkAbove = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.numSwitch = New System.Windows.Forms.NumericUpDown()
        Me.lblBlipSize = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.clrLineColor = New System.Windows.Forms.ColorDialog()
        Me.clrOutline = New System.Windows.Forms.ColorDialog()
        Me.tabOutput = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.datSetup = New System.Windows.Forms.DataGridView()
        Me.clmID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVehicle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmColor = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmOccurances = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblBlipColor = New System.Windows.Forms.Label()
        Me.tabPlotOutput = New System.Windows.Forms.TabPage()
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.txtPawnOut = New System.Windows.Forms.TextBox()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.picSaSat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picLSSat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picSfSat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.picLvSat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLVHy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpASV.SuspendLayout()
        Me.cmsCCP.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.numLineThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkLineTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numMinZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabOutput.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.datSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPlotOutput.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.SuspendLayout()
        '
        'savOut
        '
        Me.savOut.CheckPathExists = False
        Me.savOut.DefaultExt = "*.bmp"
        Me.savOut.Filter = "Windows Bitmap|*.bmp|Compuserv GIF|*.gif|PNG File|*.png|JPEG Image|*.jpg"
        Me.savOut.Title = "Save Vehicle Map As..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblDiv1, Me.lblCoords})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(894, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(29, 17)
        Me.lblStatus.Text = "Idle."
        '
        'lblDiv1
        '
        Me.lblDiv1.Name = "lblDiv1"
        Me.lblDiv1.Size = New System.Drawing.Size(172, 17)
        Me.lblDiv1.Text = "                                                       "
        '
        'lblCoords
        '
        Me.lblCoords.Name = "lblCoords"
        Me.lblCoords.Size = New System.Drawing.Size(0, 17)
        '
        'lblSAMP
        '
        Me.lblSAMP.AutoSize = True
        Me.lblSAMP.Location = New System.Drawing.Point(819, 684)
        Me.lblSAMP.Name = "lblSAMP"
        Me.lblSAMP.Size = New System.Drawing.Size(61, 13)
        Me.lblSAMP.TabIndex = 5
        Me.lblSAMP.TabStop = True
        Me.lblSAMP.Text = "SA:MP Site"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TabControl1.Location = New System.Drawing.Point(7, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(525, 544)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.picSaSat)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(517, 515)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'picSaSat
        '
        Me.picSaSat.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picSaSat.Image = CType(resources.GetObject("picSaSat.Image"), System.Drawing.Image)
        Me.picSaSat.InitialImage = Nothing
        Me.picSaSat.Location = New System.Drawing.Point(2, 1)
        Me.picSaSat.Name = "picSaSat"
        Me.picSaSat.Size = New System.Drawing.Size(512, 512)
        Me.picSaSat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSaSat.TabIndex = 11
        Me.picSaSat.TabStop = False
        Me.picSaSat.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(512, 512)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.picLS)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(517, 515)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Los Santos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.picLSSat)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(517, 515)
        Me.Panel3.TabIndex = 2
        '
        'picLSSat
        '
        Me.picLSSat.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picLSSat.Image = CType(resources.GetObject("picLSSat.Image"), System.Drawing.Image)
        Me.picLSSat.Location = New System.Drawing.Point(-2, -39)
        Me.picLSSat.Name = "picLSSat"
        Me.picLSSat.Size = New System.Drawing.Size(520, 593)
        Me.picLSSat.TabIndex = 3
        Me.picLSSat.TabStop = False
        Me.picLSSat.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(-2, -37)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(520, 593)
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'picLS
        '
        Me.picLS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picLS.Location = New System.Drawing.Point(0, 0)
        Me.picLS.Name = "picLS"
        Me.picLS.Size = New System.Drawing.Size(517, 515)
        Me.picLS.TabIndex = 0
        Me.picLS.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(517, 515)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "San Fierro"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.picSfSat)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(517, 515)
        Me.Panel2.TabIndex = 2
        '
        'picSfSat
        '
        Me.picSfSat.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picSfSat.Image = CType(resources.GetObject("picSfSat.Image"), System.Drawing.Image)
        Me.picSfSat.Location = New System.Drawing.Point(0, 0)
        Me.picSfSat.Name = "picSfSat"
        Me.picSfSat.Size = New System.Drawing.Size(520, 593)
        Me.picSfSat.TabIndex = 1
        Me.picSfSat.TabStop = False
        Me.picSfSat.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(520, 593)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(517, 515)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Las Venturas"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.picLvSat)
        Me.Panel4.Controls.Add(Me.picLVHy)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(517, 515)
        Me.Panel4.TabIndex = 0
        '
        'picLvSat
        '
        Me.picLvSat.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picLvSat.Image = CType(resources.GetObject("picLvSat.Image"), System.Drawing.Image)
        Me.picLvSat.Location = New System.Drawing.Point(0, 0)
        Me.picLvSat.Name = "picLvSat"
        Me.picLvSat.Size = New System.Drawing.Size(520, 593)
        Me.picLvSat.TabIndex = 4
        Me.picLvSat.TabStop = False
        Me.picLvSat.Visible = False
        '
        'picLVHy
        '
        Me.picLVHy.Cursor = System.Windows.Forms.Cursors.Cross
        Me.picLVHy.Image = CType(resources.GetObject("picLVHy.Image"), System.Drawing.Image)
        Me.picLVHy.Location = New System.Drawing.Point(0, 0)
        Me.picLVHy.Name = "picLVHy"
        Me.picLVHy.Size = New System.Drawing.Size(520, 593)
        Me.picLVHy.TabIndex = 3
        Me.picLVHy.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(517, 515)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Key"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(340, 375)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'btnOutline
        '
        Me.btnOutline.BackColor = System.Drawing.Color.Black
        Me.btnOutline.Location = New System.Drawing.Point(82, 37)
        Me.btnOutline.Name = "btnOutline"
        Me.btnOutline.Size = New System.Drawing.Size(75, 23)
        Me.btnOutline.TabIndex = 2
        Me.btnOutline.UseVisualStyleBackColor = False
        '
        'radOutlineNo
        '
        Me.radOutlineNo.AutoSize = True
        Me.radOutlineNo.Location = New System.Drawing.Point(94, 19)
        Me.radOutlineNo.Name = "radOutlineNo"
        Me.radOutlineNo.Size = New System.Drawing.Size(73, 17)
        Me.radOutlineNo.TabIndex = 1
        Me.radOutlineNo.Text = "Plain Blips"
        Me.radOutlineNo.UseVisualStyleBackColor = True
        '
        'radOutlineYes
        '
        Me.radOutlineYes.AutoSize = True
        Me.radOutlineYes.Checked = True
        Me.radOutlineYes.Location = New System.Drawing.Point(7, 19)
        Me.radOutlineYes.Name = "radOutlineYes"
        Me.radOutlineYes.Size = New System.Drawing.Size(89, 17)
        Me.radOutlineYes.TabIndex = 0
        Me.radOutlineYes.TabStop = True
        Me.radOutlineYes.Text = "Outlined Blips"
        Me.radOutlineYes.UseVisualStyleBackColor = True
        '
        'btnCopyKey
        '
        Me.btnCopyKey.Location = New System.Drawing.Point(100, 48)
        Me.btnCopyKey.Name = "btnCopyKey"
        Me.btnCopyKey.Size = New System.Drawing.Size(87, 31)
        Me.btnCopyKey.TabIndex = 3
        Me.btnCopyKey.Text = "C&opy Key"
        Me.btnCopyKey.UseVisualStyleBackColor = True
        '
        'btnSaveKey
        '
        Me.btnSaveKey.Location = New System.Drawing.Point(100, 14)
        Me.btnSaveKey.Name = "btnSaveKey"
        Me.btnSaveKey.Size = New System.Drawing.Size(87, 31)
        Me.btnSaveKey.TabIndex = 2
        Me.btnSaveKey.Text = "S&ave Key"
        Me.btnSaveKey.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(7, 48)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(87, 31)
        Me.btnCopy.TabIndex = 0
        Me.btnCopy.Text = "&Copy Image"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(7, 14)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 31)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save Image"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'grpASV
        '
        Me.grpASV.Controls.Add(Me.txtASV)
        Me.grpASV.Location = New System.Drawing.Point(9, 548)
        Me.grpASV.Name = "grpASV"
        Me.grpASV.Size = New System.Drawing.Size(875, 121)
        Me.grpASV.TabIndex = 16
        Me.grpASV.TabStop = False
        Me.grpASV.Text = "Put your AddStaticVehicle() and CreateVehicle() statements in this textbox (one p" & _
            "er line):"
        '
        'txtASV
        '
        Me.txtASV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtASV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtASV.Location = New System.Drawing.Point(3, 16)
        Me.txtASV.Multiline = True
        Me.txtASV.Name = "txtASV"
        Me.txtASV.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtASV.Size = New System.Drawing.Size(869, 102)
        Me.txtASV.TabIndex = 3
        '
        'cmsCCP
        '
        Me.cmsCCP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.cmsCCP.Name = "cmsCCP"
        Me.cmsCCP.Size = New System.Drawing.Size(113, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem1.Text = "&Cut"
        Me.ToolStripMenuItem1.ToolTipText = "Click this to remove statements from the text box."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem2.Text = "&Copy"
        Me.ToolStripMenuItem2.ToolTipText = "Click this to copy your statements from the text box."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem3.Text = "&Paste"
        Me.ToolStripMenuItem3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripMenuItem3.ToolTipText = "Click this to paste your statements into the text box."
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Location = New System.Drawing.Point(534, 24)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(350, 170)
        Me.TabControl2.TabIndex = 21
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(342, 144)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Maps"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.radSatellite)
        Me.GroupBox4.Controls.Add(Me.radHybrid)
        Me.GroupBox4.Location = New System.Drawing.Point(201, 72)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(135, 66)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Map Style"
        '
        'radSatellite
        '
        Me.radSatellite.AutoSize = True
        Me.radSatellite.Location = New System.Drawing.Point(6, 42)
        Me.radSatellite.Name = "radSatellite"
        Me.radSatellite.Size = New System.Drawing.Size(114, 17)
        Me.radSatellite.TabIndex = 2
        Me.radSatellite.Text = "Satellite (Accurate)"
        Me.radSatellite.UseVisualStyleBackColor = True
        '
        'radHybrid
        '
        Me.radHybrid.AutoSize = True
        Me.radHybrid.Checked = True
        Me.radHybrid.Location = New System.Drawing.Point(6, 19)
        Me.radHybrid.Name = "radHybrid"
        Me.radHybrid.Size = New System.Drawing.Size(90, 17)
        Me.radHybrid.TabIndex = 1
        Me.radHybrid.TabStop = True
        Me.radHybrid.Text = "Hybrid (Basic)"
        Me.radHybrid.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radLVMap)
        Me.GroupBox1.Controls.Add(Me.radSFMap)
        Me.GroupBox1.Controls.Add(Me.radLSMap)
        Me.GroupBox1.Controls.Add(Me.radSAMap)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(189, 66)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Maps (Choose only one)"
        '
        'radLVMap
        '
        Me.radLVMap.AutoSize = True
        Me.radLVMap.Location = New System.Drawing.Point(98, 43)
        Me.radLVMap.Name = "radLVMap"
        Me.radLVMap.Size = New System.Drawing.Size(87, 17)
        Me.radLVMap.TabIndex = 3
        Me.radLVMap.Text = "Las Venturas"
        Me.radLVMap.UseVisualStyleBackColor = True
        '
        'radSFMap
        '
        Me.radSFMap.AutoSize = True
        Me.radSFMap.Location = New System.Drawing.Point(98, 19)
        Me.radSFMap.Name = "radSFMap"
        Me.radSFMap.Size = New System.Drawing.Size(73, 17)
        Me.radSFMap.TabIndex = 2
        Me.radSFMap.Text = "San Fierro"
        Me.radSFMap.UseVisualStyleBackColor = True
        '
        'radLSMap
        '
        Me.radLSMap.AutoSize = True
        Me.radLSMap.Location = New System.Drawing.Point(6, 43)
        Me.radLSMap.Name = "radLSMap"
        Me.radLSMap.Size = New System.Drawing.Size(78, 17)
        Me.radLSMap.TabIndex = 1
        Me.radLSMap.Text = "Los Santos"
        Me.radLSMap.UseVisualStyleBackColor = True
        '
        'radSAMap
        '
        Me.radSAMap.AutoSize = True
        Me.radSAMap.Checked = True
        Me.radSAMap.Location = New System.Drawing.Point(6, 19)
        Me.radSAMap.Name = "radSAMap"
        Me.radSAMap.Size = New System.Drawing.Size(86, 17)
        Me.radSAMap.TabIndex = 0
        Me.radSAMap.TabStop = True
        Me.radSAMap.Text = "San Andreas"
        Me.radSAMap.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(350, 78)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label8)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.numLineThickness)
        Me.TabPage7.Controls.Add(Me.Label6)
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.Label4)
        Me.TabPage7.Controls.Add(Me.trkLineTransparency)
        Me.TabPage7.Controls.Add(Me.btnLineColor)
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(342, 144)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Draw Config"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(259, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "255"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(110, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "0"
        '
        'numLineThickness
        '
        Me.numLineThickness.Location = New System.Drawing.Point(110, 52)
        Me.numLineThickness.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.numLineThickness.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLineThickness.Name = "numLineThickness"
        Me.numLineThickness.Size = New System.Drawing.Size(75, 20)
        Me.numLineThickness.TabIndex = 6
        Me.numLineThickness.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Line Thickness:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Line Transparency:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Line Color:"
        '
        'trkLineTransparency
        '
        Me.trkLineTransparency.AutoSize = False
        Me.trkLineTransparency.Location = New System.Drawing.Point(113, 108)
        Me.trkLineTransparency.Maximum = 255
        Me.trkLineTransparency.Name = "trkLineTransparency"
        Me.trkLineTransparency.Size = New System.Drawing.Size(171, 20)
        Me.trkLineTransparency.TabIndex = 2
        Me.trkLineTransparency.TickFrequency = 10
        Me.trkLineTransparency.Value = 255
        '
        'btnLineColor
        '
        Me.btnLineColor.BackColor = System.Drawing.Color.Red
        Me.btnLineColor.Location = New System.Drawing.Point(110, 79)
        Me.btnLineColor.Name = "btnLineColor"
        Me.btnLineColor.Size = New System.Drawing.Size(75, 23)
        Me.btnLineColor.TabIndex = 1
        Me.btnLineColor.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(324, 39)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "NOTE: This is only to help you visualize the zone selecting ability." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To change the g" & _
            "ang zone colour, if you are making a gang zone," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "select the zone and change" & _
            " the color in the window that comes up."
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox3)
        Me.TabPage8.Controls.Add(Me.GroupBox2)
        Me.TabPage8.Controls.Add(Me.Label9)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(342, 144)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Effects"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.numMinZ)
        Me.GroupBox3.Controls.Add(Me.numMaxZ)
        Me.GroupBox3.Controls.Add(Me.chkBelow)
        Me.GroupBox3.Controls.Add(Me.chkAbove)
        Me.GroupBox3.Location = New System.Drawing.Point(178, 55)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(158, 86)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Arrow Data"
        '
        'numMinZ
        '
        Me.numMinZ.DecimalPlaces = 2
        Me.numMinZ.Enabled = False
        Me.numMinZ.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numMinZ.Location = New System.Drawing.Point(89, 45)
        Me.numMinZ.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numMinZ.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.numMinZ.Name = "numMinZ"
        Me.numMinZ.Size = New System.Drawing.Size(63, 20)
        Me.numMinZ.TabIndex = 18
        Me.numMinZ.Value = New Decimal(New Integer() {25, 0, 0, 65536})
        '
        'numMaxZ
        '
        Me.numMaxZ.DecimalPlaces = 2
        Me.numMaxZ.Enabled = False
        Me.numMaxZ.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numMaxZ.Location = New System.Drawing.Point(89, 19)
        Me.numMaxZ.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numMaxZ.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.numMaxZ.Name = "numMaxZ"
        Me.numMaxZ.Size = New System.Drawing.Size(63, 20)
        Me.numMaxZ.TabIndex = 17
        Me.numMaxZ.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'chkBelow
        '
        Me.chkBelow.AutoSize = True
        Me.chkBelow.Location = New System.Drawing.Point(6, 46)
        Me.chkBelow.Name = "chkBelow"
        Me.chkBelow.Size = New System.Drawing.Size(83, 17)
        Me.chkBelow.TabIndex = 1
        Me.chkBelow.Text = "Use Below?"
        Me.chkBelow.UseVisualStyleBackColor = True
        '
        'chkAbove
        '
        Me.chkAbove.AutoSize = True
        Me.chkAbove.Location = New System.Drawing.Point(6, 20)
        Me.chkAbove.Name = "chkAbove"
        Me.chkAbove.Size = New System.Drawing.Size(85, 17)
        Me.chkAbove.TabIndex = 0
        Me.chkAbove.Text = "Use Above?"
        Me.chkAbove.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.numSwitch)
        Me.GroupBox2.Controls.Add(Me.lblBlipSize)
        Me.GroupBox2.Controls.Add(Me.btnOutline)
        Me.GroupBox2.Controls.Add(Me.radOutlineNo)
        Me.GroupBox2.Controls.Add(Me.radOutlineYes)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(167, 86)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Global Blip Data"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Outline Color:"
        '
        'numSwitch
        '
        Me.numSwitch.Location = New System.Drawing.Point(82, 62)
        Me.numSwitch.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numSwitch.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numSwitch.Name = "numSwitch"
        Me.numSwitch.Size = New System.Drawing.Size(75, 20)
        Me.numSwitch.TabIndex = 0
        Me.numSwitch.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lblBlipSize
        '
        Me.lblBlipSize.AutoSize = True
        Me.lblBlipSize.Location = New System.Drawing.Point(6, 66)
        Me.lblBlipSize.Name = "lblBlipSize"
        Me.lblBlipSize.Size = New System.Drawing.Size(50, 13)
        Me.lblBlipSize.TabIndex = 2
        Me.lblBlipSize.Text = "Blip Size:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(343, 52)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox6)
        Me.TabPage9.Controls.Add(Me.GroupBox5)
        Me.TabPage9.Controls.Add(Me.Label11)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(342, 144)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = "Plotting and Exporting Data"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnSaveKey)
        Me.GroupBox6.Controls.Add(Me.btnSave)
        Me.GroupBox6.Controls.Add(Me.btnCopy)
        Me.GroupBox6.Controls.Add(Me.btnCopyKey)
        Me.GroupBox6.Location = New System.Drawing.Point(140, 55)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(194, 82)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Exporting"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnClearAll)
        Me.GroupBox5.Controls.Add(Me.btnClear)
        Me.GroupBox5.Controls.Add(Me.btnUpdate)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(126, 82)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Plotting"
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(6, 60)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(114, 20)
        Me.btnClearAll.TabIndex = 6
        Me.btnClearAll.Text = "Clear All Images"
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(6, 37)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(114, 20)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "Clear Current Image"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(6, 14)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(114, 20)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "Update Cars"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(343, 52)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'clrLineColor
        '
        Me.clrLineColor.Color = System.Drawing.Color.Red
        Me.clrLineColor.FullOpen = True
        '
        'clrOutline
        '
        Me.clrOutline.FullOpen = True
        '
        'tabOutput
        '
        Me.tabOutput.Controls.Add(Me.TabPage10)
        Me.tabOutput.Controls.Add(Me.tabPlotOutput)
        Me.tabOutput.Controls.Add(Me.TabPage14)
        Me.tabOutput.Location = New System.Drawing.Point(534, 200)
        Me.tabOutput.Name = "tabOutput"
        Me.tabOutput.SelectedIndex = 0
        Me.tabOutput.Size = New System.Drawing.Size(350, 342)
        Me.tabOutput.TabIndex = 22
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.grpOptions)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(342, 316)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Plot Output Config"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.Panel1)
        Me.grpOptions.Controls.Add(Me.lblBlipColor)
        Me.grpOptions.Location = New System.Drawing.Point(0, 3)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(346, 310)
        Me.grpOptions.TabIndex = 20
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Custom Options"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.datSetup)
        Me.Panel1.Location = New System.Drawing.Point(7, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 243)
        Me.Panel1.TabIndex = 5
        '
        'datSetup
        '
        Me.datSetup.AllowUserToAddRows = False
        Me.datSetup.AllowUserToDeleteRows = False
        Me.datSetup.AllowUserToResizeColumns = False
        Me.datSetup.AllowUserToResizeRows = False
        Me.datSetup.BackgroundColor = System.Drawing.Color.Silver
        Me.datSetup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.datSetup.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.datSetup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datSetup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmID, Me.clmVehicle, Me.clmColor, Me.clmOccurances})
        Me.datSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.datSetup.EnableHeadersVisualStyles = False
        Me.datSetup.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.datSetup.Location = New System.Drawing.Point(0, 0)
        Me.datSetup.MultiSelect = False
        Me.datSetup.Name = "datSetup"
        Me.datSetup.ReadOnly = True
        Me.datSetup.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.datSetup.RowHeadersVisible = False
        Me.datSetup.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.datSetup.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.datSetup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.datSetup.ShowCellErrors = False
        Me.datSetup.ShowCellToolTips = False
        Me.datSetup.ShowEditingIcon = False
        Me.datSetup.ShowRowErrors = False
        Me.datSetup.Size = New System.Drawing.Size(329, 243)
        Me.datSetup.TabIndex = 4
        '
        'clmID
        '
        Me.clmID.Frozen = True
        Me.clmID.HeaderText = "ID#"
        Me.clmID.Name = "clmID"
        Me.clmID.ReadOnly = True
        Me.clmID.Width = 45
        '
        'clmVehicle
        '
        Me.clmVehicle.DividerWidth = 2
        Me.clmVehicle.Frozen = True
        Me.clmVehicle.HeaderText = "Vehicle Name"
        Me.clmVehicle.Name = "clmVehicle"
        Me.clmVehicle.ReadOnly = True
        Me.clmVehicle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmVehicle.ToolTipText = "Displays the name of the vehicle you are going to edit."
        '
        'clmColor
        '
        Me.clmColor.DividerWidth = 2
        Me.clmColor.Frozen = True
        Me.clmColor.HeaderText = "Blip Color"
        Me.clmColor.Name = "clmColor"
        Me.clmColor.ReadOnly = True
        Me.clmColor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmColor.ToolTipText = "Use this to change the color of this car type on the map."
        Me.clmColor.Width = 65
        '
        'clmOccurances
        '
        Me.clmOccurances.DividerWidth = 2
        Me.clmOccurances.Frozen = True
        Me.clmOccurances.HeaderText = "Occurances"
        Me.clmOccurances.Name = "clmOccurances"
        Me.clmOccurances.ReadOnly = True
        Me.clmOccurances.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmOccurances.Width = 75
        '
        'lblBlipColor
        '
        Me.lblBlipColor.AutoSize = True
        Me.lblBlipColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlipColor.Location = New System.Drawing.Point(3, 16)
        Me.lblBlipColor.Name = "lblBlipColor"
        Me.lblBlipColor.Size = New System.Drawing.Size(340, 52)
        Me.lblBlipColor.TabIndex = 3
        Me.lblBlipColor.Text = resources.GetString("lblBlipColor.Text")
        '
        'tabPlotOutput
        '
        Me.tabPlotOutput.Controls.Add(Me.txtOutput)
        Me.tabPlotOutput.Location = New System.Drawing.Point(4, 22)
        Me.tabPlotOutput.Name = "tabPlotOutput"
        Me.tabPlotOutput.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlotOutput.Size = New System.Drawing.Size(342, 316)
        Me.tabPlotOutput.TabIndex = 1
        Me.tabPlotOutput.Text = "Plot Output"
        Me.tabPlotOutput.UseVisualStyleBackColor = True
        '
        'txtOutput
        '
        Me.txtOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOutput.Location = New System.Drawing.Point(3, 3)
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ReadOnly = True
        Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutput.ShortcutsEnabled = False
        Me.txtOutput.Size = New System.Drawing.Size(336, 310)
        Me.txtOutput.TabIndex = 2
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.txtPawnOut)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(342, 316)
        Me.TabPage14.TabIndex = 2
        Me.TabPage14.Text = "PAWN Output"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'txtPawnOut
        '
        Me.txtPawnOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPawnOut.Location = New System.Drawing.Point(0, 0)
        Me.txtPawnOut.Multiline = True
        Me.txtPawnOut.Name = "txtPawnOut"
        Me.txtPawnOut.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPawnOut.Size = New System.Drawing.Size(342, 316)
        Me.txtPawnOut.TabIndex = 3
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 700)
        Me.Controls.Add(Me.tabOutput)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.grpASV)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblSAMP)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "X-Treme San Andreas Multiplayer Ultimate Mapper  PLUS™ - v2.0 Build 2.0.1.150"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.picSaSat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.picLSSat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picSfSat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.picLvSat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLVHy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpASV.ResumeLayout(False)
        Me.grpASV.PerformLayout()
        Me.cmsCCP.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.numLineThickness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkLineTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numMinZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tabOutput.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.datSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPlotOutput.ResumeLayout(False)
        Me.tabPlotOutput.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
