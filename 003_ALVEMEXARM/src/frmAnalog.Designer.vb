Partial Class frmAnalog
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalog))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TimerTesti = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pic_ign = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFilename = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxC = New System.Windows.Forms.TextBox()
        Me.TextBoxB = New System.Windows.Forms.TextBox()
        Me.TextBoxA = New System.Windows.Forms.TextBox()
        Me.TextBoxD = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.C1FlexGridAnalogDisplay = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_sramcs16 = New System.Windows.Forms.Label()
        Me.lblFileCS16 = New System.Windows.Forms.Label()
        Me.lblEcuValmPaiva = New System.Windows.Forms.Label()
        Me.lblEcuSerial = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblHWversio = New System.Windows.Forms.Label()
        Me.lblSWversio = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_filecs = New System.Windows.Forms.Label()
        Me.lbl_sramcs = New System.Windows.Forms.Label()
        Me.lbl_flashcs = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox0 = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.luku = New System.Windows.Forms.Label()
        Me.lblSiirtoluku = New System.Windows.Forms.Label()
        Me.lblSiirtolahetys = New System.Windows.Forms.Label()
        Me.lblTiedonsiirtovalinta = New System.Windows.Forms.Label()
        Me.lblkeruu = New System.Windows.Forms.Label()
        Me.lblLahetys = New System.Windows.Forms.Label()
        Me.lblLuku = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.AnalogDisplayTextBox = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl_ign = New System.Windows.Forms.Label()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.pic_ign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.C1FlexGridAnalogDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(223, 355)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(104, 45)
        Me.TrackBar1.TabIndex = 14
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid1.Location = New System.Drawing.Point(257, -7)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 25
        Me.C1FlexGrid1.Rows.DefaultSize = 19
        Me.C1FlexGrid1.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.C1FlexGrid1.Size = New System.Drawing.Size(115, 333)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 15
        Me.C1FlexGrid1.Visible = False
        Me.C1FlexGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'TimerTesti
        '
        Me.TimerTesti.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 300
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.ImageList = Me.ImageList1
        Me.TabControl2.Location = New System.Drawing.Point(2, 48)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(370, 649)
        Me.TabControl2.TabIndex = 18
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Gray
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.ImageIndex = 0
        Me.TabPage6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(362, 622)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "File_info"
        '
        'pic_ign
        '
        Me.pic_ign.Image = Global.ALVEMEX.ARM.My.Resources.Resources.no_key
        Me.pic_ign.Location = New System.Drawing.Point(223, 9)
        Me.pic_ign.Name = "pic_ign"
        Me.pic_ign.Size = New System.Drawing.Size(31, 33)
        Me.pic_ign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ign.TabIndex = 39
        Me.pic_ign.TabStop = False
        Me.pic_ign.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtFilename)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBoxC)
        Me.GroupBox1.Controls.Add(Me.TextBoxB)
        Me.GroupBox1.Controls.Add(Me.TextBoxA)
        Me.GroupBox1.Controls.Add(Me.TextBoxD)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 294)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox3.Location = New System.Drawing.Point(98, 163)
        Me.TextBox3.MaxLength = 12
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(153, 22)
        Me.TextBox3.TabIndex = 39
        Me.TextBox3.Text = "- "
        Me.TextBox3.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(6, 163)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 20)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "ECU VERSIO"
        Me.Label23.Visible = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(6, 198)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 20)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "FILENAME"
        '
        'txtFilename
        '
        Me.txtFilename.BackColor = System.Drawing.SystemColors.Menu
        Me.txtFilename.Location = New System.Drawing.Point(98, 198)
        Me.txtFilename.MaxLength = 80
        Me.txtFilename.Multiline = True
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(153, 22)
        Me.txtFilename.TabIndex = 36
        Me.txtFilename.Text = "***********"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(6, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 20)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "FIRMWARE"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox2.Location = New System.Drawing.Point(98, 130)
        Me.TextBox2.MaxLength = 12
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(153, 22)
        Me.TextBox2.TabIndex = 34
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(6, 236)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 20)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "COMMENT2"
        Me.Label20.Visible = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(6, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 20)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "COMMENT"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(6, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 20)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "ENGINE"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(6, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 20)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "MODEL"
        '
        'TextBoxC
        '
        Me.TextBoxC.BackColor = System.Drawing.Color.White
        Me.TextBoxC.Location = New System.Drawing.Point(98, 76)
        Me.TextBoxC.MaxLength = 16
        Me.TextBoxC.Multiline = True
        Me.TextBoxC.Name = "TextBoxC"
        Me.TextBoxC.Size = New System.Drawing.Size(153, 48)
        Me.TextBoxC.TabIndex = 30
        '
        'TextBoxB
        '
        Me.TextBoxB.BackColor = System.Drawing.Color.White
        Me.TextBoxB.Location = New System.Drawing.Point(98, 50)
        Me.TextBoxB.MaxLength = 12
        Me.TextBoxB.Name = "TextBoxB"
        Me.TextBoxB.Size = New System.Drawing.Size(153, 20)
        Me.TextBoxB.TabIndex = 29
        '
        'TextBoxA
        '
        Me.TextBoxA.BackColor = System.Drawing.Color.White
        Me.TextBoxA.Location = New System.Drawing.Point(98, 24)
        Me.TextBoxA.MaxLength = 12
        Me.TextBoxA.Name = "TextBoxA"
        Me.TextBoxA.Size = New System.Drawing.Size(153, 20)
        Me.TextBoxA.TabIndex = 28
        '
        'TextBoxD
        '
        Me.TextBoxD.BackColor = System.Drawing.Color.White
        Me.TextBoxD.Location = New System.Drawing.Point(98, 236)
        Me.TextBoxD.MaxLength = 12
        Me.TextBoxD.Multiline = True
        Me.TextBoxD.Name = "TextBoxD"
        Me.TextBoxD.Size = New System.Drawing.Size(153, 22)
        Me.TextBoxD.TabIndex = 27
        Me.TextBoxD.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.C1FlexGridAnalogDisplay)
        Me.TabPage4.ImageIndex = 1
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(362, 622)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "AnalogDisplay"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'C1FlexGridAnalogDisplay
        '
        Me.C1FlexGridAnalogDisplay.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGridAnalogDisplay.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridAnalogDisplay.BackColor = System.Drawing.Color.DimGray
        Me.C1FlexGridAnalogDisplay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1FlexGridAnalogDisplay.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridAnalogDisplay.ColumnInfo = resources.GetString("C1FlexGridAnalogDisplay.ColumnInfo")
        Me.C1FlexGridAnalogDisplay.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.C1FlexGridAnalogDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridAnalogDisplay.ForeColor = System.Drawing.Color.White
        Me.C1FlexGridAnalogDisplay.Location = New System.Drawing.Point(2, 3)
        Me.C1FlexGridAnalogDisplay.Name = "C1FlexGridAnalogDisplay"
        Me.C1FlexGridAnalogDisplay.Rows.Count = 31
        Me.C1FlexGridAnalogDisplay.Rows.DefaultSize = 20
        Me.C1FlexGridAnalogDisplay.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.C1FlexGridAnalogDisplay.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Both
        Me.C1FlexGridAnalogDisplay.Size = New System.Drawing.Size(345, 588)
        Me.C1FlexGridAnalogDisplay.StyleInfo = resources.GetString("C1FlexGridAnalogDisplay.StyleInfo")
        Me.C1FlexGridAnalogDisplay.TabIndex = 17
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TabControl1)
        Me.TabPage5.Controls.Add(Me.AnalogDisplayTextBox)
        Me.TabPage5.ImageIndex = 2
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(362, 622)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Ecu_info"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(217, 391)
        Me.TabControl1.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.Gray
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.lbl_sramcs16)
        Me.TabPage1.Controls.Add(Me.lblFileCS16)
        Me.TabPage1.Controls.Add(Me.lblEcuValmPaiva)
        Me.TabPage1.Controls.Add(Me.lblEcuSerial)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.lblHWversio)
        Me.TabPage1.Controls.Add(Me.lblSWversio)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.lbl_filecs)
        Me.TabPage1.Controls.Add(Me.lbl_sramcs)
        Me.TabPage1.Controls.Add(Me.lbl_flashcs)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(209, 365)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Info"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(13, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 14)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "File_checksum"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(14, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 14)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Sram_checksum"
        '
        'lbl_sramcs16
        '
        Me.lbl_sramcs16.AutoSize = True
        Me.lbl_sramcs16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sramcs16.ForeColor = System.Drawing.Color.White
        Me.lbl_sramcs16.Location = New System.Drawing.Point(107, 76)
        Me.lbl_sramcs16.Name = "lbl_sramcs16"
        Me.lbl_sramcs16.Size = New System.Drawing.Size(13, 14)
        Me.lbl_sramcs16.TabIndex = 23
        Me.lbl_sramcs16.Text = "0"
        '
        'lblFileCS16
        '
        Me.lblFileCS16.AutoSize = True
        Me.lblFileCS16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileCS16.ForeColor = System.Drawing.Color.White
        Me.lblFileCS16.Location = New System.Drawing.Point(107, 90)
        Me.lblFileCS16.Name = "lblFileCS16"
        Me.lblFileCS16.Size = New System.Drawing.Size(13, 14)
        Me.lblFileCS16.TabIndex = 22
        Me.lblFileCS16.Text = "0"
        '
        'lblEcuValmPaiva
        '
        Me.lblEcuValmPaiva.AutoSize = True
        Me.lblEcuValmPaiva.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcuValmPaiva.ForeColor = System.Drawing.Color.White
        Me.lblEcuValmPaiva.Location = New System.Drawing.Point(79, 171)
        Me.lblEcuValmPaiva.Name = "lblEcuValmPaiva"
        Me.lblEcuValmPaiva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEcuValmPaiva.Size = New System.Drawing.Size(13, 14)
        Me.lblEcuValmPaiva.TabIndex = 21
        Me.lblEcuValmPaiva.Text = "0"
        Me.lblEcuValmPaiva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEcuSerial
        '
        Me.lblEcuSerial.AutoSize = True
        Me.lblEcuSerial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcuSerial.ForeColor = System.Drawing.Color.White
        Me.lblEcuSerial.Location = New System.Drawing.Point(79, 157)
        Me.lblEcuSerial.Name = "lblEcuSerial"
        Me.lblEcuSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEcuSerial.Size = New System.Drawing.Size(13, 14)
        Me.lblEcuSerial.TabIndex = 20
        Me.lblEcuSerial.Text = "0"
        Me.lblEcuSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(14, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 14)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Ecu serial2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(15, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 14)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Ecu serial"
        '
        'lblHWversio
        '
        Me.lblHWversio.AutoSize = True
        Me.lblHWversio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHWversio.ForeColor = System.Drawing.Color.White
        Me.lblHWversio.Location = New System.Drawing.Point(79, 143)
        Me.lblHWversio.Name = "lblHWversio"
        Me.lblHWversio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHWversio.Size = New System.Drawing.Size(13, 14)
        Me.lblHWversio.TabIndex = 13
        Me.lblHWversio.Text = "0"
        Me.lblHWversio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSWversio
        '
        Me.lblSWversio.AutoSize = True
        Me.lblSWversio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSWversio.ForeColor = System.Drawing.Color.White
        Me.lblSWversio.Location = New System.Drawing.Point(78, 129)
        Me.lblSWversio.Name = "lblSWversio"
        Me.lblSWversio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSWversio.Size = New System.Drawing.Size(13, 14)
        Me.lblSWversio.TabIndex = 12
        Me.lblSWversio.Text = "0"
        Me.lblSWversio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(14, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 14)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "HW-versio"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(14, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "SW-versio"
        '
        'lbl_filecs
        '
        Me.lbl_filecs.AutoSize = True
        Me.lbl_filecs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_filecs.ForeColor = System.Drawing.Color.White
        Me.lbl_filecs.Location = New System.Drawing.Point(107, 62)
        Me.lbl_filecs.Name = "lbl_filecs"
        Me.lbl_filecs.Size = New System.Drawing.Size(13, 14)
        Me.lbl_filecs.TabIndex = 9
        Me.lbl_filecs.Text = "0"
        '
        'lbl_sramcs
        '
        Me.lbl_sramcs.AutoSize = True
        Me.lbl_sramcs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sramcs.ForeColor = System.Drawing.Color.White
        Me.lbl_sramcs.Location = New System.Drawing.Point(107, 48)
        Me.lbl_sramcs.Name = "lbl_sramcs"
        Me.lbl_sramcs.Size = New System.Drawing.Size(13, 14)
        Me.lbl_sramcs.TabIndex = 8
        Me.lbl_sramcs.Text = "0"
        '
        'lbl_flashcs
        '
        Me.lbl_flashcs.AutoSize = True
        Me.lbl_flashcs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_flashcs.ForeColor = System.Drawing.Color.White
        Me.lbl_flashcs.Location = New System.Drawing.Point(107, 34)
        Me.lbl_flashcs.Name = "lbl_flashcs"
        Me.lbl_flashcs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_flashcs.Size = New System.Drawing.Size(13, 14)
        Me.lbl_flashcs.TabIndex = 7
        Me.lbl_flashcs.Text = "0"
        Me.lbl_flashcs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(14, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "File_checksum"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(14, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Sram_checksum"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(14, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Flash_checksum"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(273, 26)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(110, 20)
        Me.TextBox1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(107, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tkeruu laskuri"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Gray
        Me.TabPage2.Controls.Add(Me.CheckBox9)
        Me.TabPage2.Controls.Add(Me.CheckBox8)
        Me.TabPage2.Controls.Add(Me.CheckBox7)
        Me.TabPage2.Controls.Add(Me.CheckBox6)
        Me.TabPage2.Controls.Add(Me.CheckBox5)
        Me.TabPage2.Controls.Add(Me.CheckBox4)
        Me.TabPage2.Controls.Add(Me.CheckBox3)
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.CheckBox0)
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(209, 365)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Mode"
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox9.ForeColor = System.Drawing.Color.White
        Me.CheckBox9.Location = New System.Drawing.Point(6, 222)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox9.TabIndex = 12
        Me.CheckBox9.Text = "Paineraja(fuelcut)"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox8.ForeColor = System.Drawing.Color.White
        Me.CheckBox8.Location = New System.Drawing.Point(6, 199)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox8.TabIndex = 11
        Me.CheckBox8.Text = "Seos korjauskartta3D"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox7.ForeColor = System.Drawing.Color.White
        Me.CheckBox7.Location = New System.Drawing.Point(6, 176)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox7.TabIndex = 10
        Me.CheckBox7.Text = "Sytytyksen katkaisu tulo  (49)"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox6.ForeColor = System.Drawing.Color.White
        Me.CheckBox6.Location = New System.Drawing.Point(6, 153)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox6.TabIndex = 9
        Me.CheckBox6.Text = "Tiedonkeruu nappi"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox5.ForeColor = System.Drawing.Color.White
        Me.CheckBox5.Location = New System.Drawing.Point(6, 130)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox5.TabIndex = 8
        Me.CheckBox5.Text = "Antilag System"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Location = New System.Drawing.Point(6, 107)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox4.TabIndex = 7
        Me.CheckBox4.Text = "Alempi rajoitin"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(6, 84)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox3.TabIndex = 6
        Me.CheckBox3.Text = "Käynnistys_moodi"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(6, 61)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Text = "Lambda säätö"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(6, 38)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Moottorijarrutus"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox0
        '
        Me.CheckBox0.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox0.ForeColor = System.Drawing.Color.White
        Me.CheckBox0.Location = New System.Drawing.Point(6, 15)
        Me.CheckBox0.Name = "CheckBox0"
        Me.CheckBox0.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox0.TabIndex = 3
        Me.CheckBox0.Text = "Kiihdytysrikastus"
        Me.CheckBox0.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Gray
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.luku)
        Me.TabPage3.Controls.Add(Me.lblSiirtoluku)
        Me.TabPage3.Controls.Add(Me.lblSiirtolahetys)
        Me.TabPage3.Controls.Add(Me.lblTiedonsiirtovalinta)
        Me.TabPage3.Controls.Add(Me.lblkeruu)
        Me.TabPage3.Controls.Add(Me.lblLahetys)
        Me.TabPage3.Controls.Add(Me.lblLuku)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(209, 365)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Debug"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(6, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(26, 14)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "luku"
        '
        'luku
        '
        Me.luku.AutoSize = True
        Me.luku.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.luku.ForeColor = System.Drawing.Color.White
        Me.luku.Location = New System.Drawing.Point(6, 73)
        Me.luku.Name = "luku"
        Me.luku.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.luku.Size = New System.Drawing.Size(42, 14)
        Me.luku.TabIndex = 15
        Me.luku.Text = "lahetys"
        '
        'lblSiirtoluku
        '
        Me.lblSiirtoluku.AutoSize = True
        Me.lblSiirtoluku.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiirtoluku.ForeColor = System.Drawing.Color.White
        Me.lblSiirtoluku.Location = New System.Drawing.Point(112, 73)
        Me.lblSiirtoluku.Name = "lblSiirtoluku"
        Me.lblSiirtoluku.Size = New System.Drawing.Size(13, 14)
        Me.lblSiirtoluku.TabIndex = 14
        Me.lblSiirtoluku.Text = "o"
        '
        'lblSiirtolahetys
        '
        Me.lblSiirtolahetys.AutoSize = True
        Me.lblSiirtolahetys.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiirtolahetys.ForeColor = System.Drawing.Color.White
        Me.lblSiirtolahetys.Location = New System.Drawing.Point(112, 59)
        Me.lblSiirtolahetys.Name = "lblSiirtolahetys"
        Me.lblSiirtolahetys.Size = New System.Drawing.Size(13, 14)
        Me.lblSiirtolahetys.TabIndex = 13
        Me.lblSiirtolahetys.Text = "o"
        '
        'lblTiedonsiirtovalinta
        '
        Me.lblTiedonsiirtovalinta.AutoSize = True
        Me.lblTiedonsiirtovalinta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTiedonsiirtovalinta.ForeColor = System.Drawing.Color.White
        Me.lblTiedonsiirtovalinta.Location = New System.Drawing.Point(112, 45)
        Me.lblTiedonsiirtovalinta.Name = "lblTiedonsiirtovalinta"
        Me.lblTiedonsiirtovalinta.Size = New System.Drawing.Size(13, 14)
        Me.lblTiedonsiirtovalinta.TabIndex = 12
        Me.lblTiedonsiirtovalinta.Text = "o"
        '
        'lblkeruu
        '
        Me.lblkeruu.AutoSize = True
        Me.lblkeruu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkeruu.ForeColor = System.Drawing.Color.White
        Me.lblkeruu.Location = New System.Drawing.Point(112, 31)
        Me.lblkeruu.Name = "lblkeruu"
        Me.lblkeruu.Size = New System.Drawing.Size(13, 14)
        Me.lblkeruu.TabIndex = 11
        Me.lblkeruu.Text = "o"
        '
        'lblLahetys
        '
        Me.lblLahetys.AutoSize = True
        Me.lblLahetys.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLahetys.ForeColor = System.Drawing.Color.White
        Me.lblLahetys.Location = New System.Drawing.Point(112, 17)
        Me.lblLahetys.Name = "lblLahetys"
        Me.lblLahetys.Size = New System.Drawing.Size(13, 14)
        Me.lblLahetys.TabIndex = 10
        Me.lblLahetys.Text = "o"
        '
        'lblLuku
        '
        Me.lblLuku.AutoSize = True
        Me.lblLuku.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLuku.ForeColor = System.Drawing.Color.White
        Me.lblLuku.Location = New System.Drawing.Point(112, 3)
        Me.lblLuku.Name = "lblLuku"
        Me.lblLuku.Size = New System.Drawing.Size(13, 14)
        Me.lblLuku.TabIndex = 9
        Me.lblLuku.Text = "o"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(6, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(94, 14)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "tiedonsiirtoValinta "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(6, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 14)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "tiedonkeruu_luku"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(6, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 14)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "tiedonsiirto_lähetys"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(6, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 14)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "tiedonsiirto_luku"
        '
        'AnalogDisplayTextBox
        '
        Me.AnalogDisplayTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AnalogDisplayTextBox.ForeColor = System.Drawing.SystemColors.Info
        Me.AnalogDisplayTextBox.Location = New System.Drawing.Point(20, 494)
        Me.AnalogDisplayTextBox.Multiline = True
        Me.AnalogDisplayTextBox.Name = "AnalogDisplayTextBox"
        Me.AnalogDisplayTextBox.Size = New System.Drawing.Size(203, 40)
        Me.AnalogDisplayTextBox.TabIndex = 18
        Me.AnalogDisplayTextBox.Text = "AnalogDisplayTextBox"
        Me.AnalogDisplayTextBox.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "system_question_alt_02.png")
        Me.ImageList1.Images.SetKeyName(1, "Oxygen-Icons.org-Oxygen-Actions-office-chart-bar-percentage.ico")
        Me.ImageList1.Images.SetKeyName(2, "Oxygen-Icons.org-Oxygen-Devices-media-flash.ico")
        '
        'lbl_ign
        '
        Me.lbl_ign.BackColor = System.Drawing.Color.Black
        Me.lbl_ign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ign.ForeColor = System.Drawing.Color.Red
        Me.lbl_ign.Location = New System.Drawing.Point(12, 9)
        Me.lbl_ign.Name = "lbl_ign"
        Me.lbl_ign.Size = New System.Drawing.Size(214, 33)
        Me.lbl_ign.TabIndex = 40
        Me.lbl_ign.Text = "DIFFERENCE IN ECU"
        Me.lbl_ign.Visible = False
        '
        'frmAnalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(365, 755)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_ign)
        Me.Controls.Add(Me.lbl_ign)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.C1FlexGrid1)
        Me.Controls.Add(Me.TrackBar1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmAnalog"
        Me.Text = "ANALOG DISPLAY"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.pic_ign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.C1FlexGridAnalogDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TimerTesti As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents C1FlexGridAnalogDisplay As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lblEcuValmPaiva As System.Windows.Forms.Label
    Friend WithEvents lblEcuSerial As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblHWversio As System.Windows.Forms.Label
    Friend WithEvents lblSWversio As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_filecs As System.Windows.Forms.Label
    Friend WithEvents lbl_sramcs As System.Windows.Forms.Label
    Friend WithEvents lbl_flashcs As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox0 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lblTiedonsiirtovalinta As System.Windows.Forms.Label
    Friend WithEvents lblkeruu As System.Windows.Forms.Label
    Friend WithEvents lblLahetys As System.Windows.Forms.Label
    Friend WithEvents lblLuku As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents AnalogDisplayTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_sramcs16 As System.Windows.Forms.Label
    Friend WithEvents lblFileCS16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents luku As System.Windows.Forms.Label
    Friend WithEvents lblSiirtoluku As System.Windows.Forms.Label
    Friend WithEvents lblSiirtolahetys As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxC As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxB As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxD As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
