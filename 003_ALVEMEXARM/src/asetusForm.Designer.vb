Partial Class asetusForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(asetusForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.groupInputText = New System.Windows.Forms.GroupBox()
        Me.Button_cancel = New System.Windows.Forms.Button()
        Me.lblInputSelite = New System.Windows.Forms.Label()
        Me.Button_ok = New System.Windows.Forms.Button()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.mahdollisetArvot_napit = New System.Windows.Forms.GroupBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.mahdollisetarvot = New System.Windows.Forms.GroupBox()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMin = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.C1SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.groupInputText.SuspendLayout()
        Me.mahdollisetArvot_napit.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mahdollisetarvot.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.groupInputText)
        Me.GroupBox1.Controls.Add(Me.mahdollisetArvot_napit)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.mahdollisetarvot)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1342, 624)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'groupInputText
        '
        Me.groupInputText.BackColor = System.Drawing.Color.Gray
        Me.groupInputText.Controls.Add(Me.Button_cancel)
        Me.groupInputText.Controls.Add(Me.lblInputSelite)
        Me.groupInputText.Controls.Add(Me.Button_ok)
        Me.groupInputText.Controls.Add(Me.MaskedTextBox1)
        Me.groupInputText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupInputText.ForeColor = System.Drawing.Color.Black
        Me.groupInputText.Location = New System.Drawing.Point(119, 121)
        Me.groupInputText.Name = "groupInputText"
        Me.groupInputText.Size = New System.Drawing.Size(230, 173)
        Me.groupInputText.TabIndex = 17
        Me.groupInputText.TabStop = False
        Me.groupInputText.Text = "Anna numero:"
        Me.groupInputText.Visible = False
        '
        'Button_cancel
        '
        Me.Button_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cancel.ForeColor = System.Drawing.Color.Black
        Me.Button_cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_cancel.Location = New System.Drawing.Point(125, 105)
        Me.Button_cancel.Name = "Button_cancel"
        Me.Button_cancel.Size = New System.Drawing.Size(73, 31)
        Me.Button_cancel.TabIndex = 3
        Me.Button_cancel.Text = "CANCEL"
        Me.Button_cancel.UseVisualStyleBackColor = True
        '
        'lblInputSelite
        '
        Me.lblInputSelite.AutoSize = True
        Me.lblInputSelite.BackColor = System.Drawing.Color.Gray
        Me.lblInputSelite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputSelite.ForeColor = System.Drawing.Color.Black
        Me.lblInputSelite.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInputSelite.Location = New System.Drawing.Point(6, 31)
        Me.lblInputSelite.Name = "lblInputSelite"
        Me.lblInputSelite.Size = New System.Drawing.Size(127, 20)
        Me.lblInputSelite.TabIndex = 2
        Me.lblInputSelite.Text = "Numero väliltä:"
        '
        'Button_ok
        '
        Me.Button_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ok.ForeColor = System.Drawing.Color.Black
        Me.Button_ok.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_ok.Location = New System.Drawing.Point(27, 105)
        Me.Button_ok.Name = "Button_ok"
        Me.Button_ok.Size = New System.Drawing.Size(74, 31)
        Me.Button_ok.TabIndex = 1
        Me.Button_ok.Text = "OK"
        Me.Button_ok.UseVisualStyleBackColor = True
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.AllowDrop = True
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.MaskedTextBox1.Location = New System.Drawing.Point(27, 64)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MaskedTextBox1.Size = New System.Drawing.Size(171, 26)
        Me.MaskedTextBox1.TabIndex = 0
        '
        'mahdollisetArvot_napit
        '
        Me.mahdollisetArvot_napit.BackColor = System.Drawing.SystemColors.Control
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button30)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button29)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button28)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button27)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button26)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button25)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button24)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button23)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button22)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button21)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button20)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button19)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button18)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button17)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button16)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button15)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button14)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button13)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button12)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button11)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button10)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button9)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button8)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button7)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button6)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button5)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button4)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button3)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button1)
        Me.mahdollisetArvot_napit.Controls.Add(Me.Button2)
        Me.mahdollisetArvot_napit.Location = New System.Drawing.Point(560, 12)
        Me.mahdollisetArvot_napit.Name = "mahdollisetArvot_napit"
        Me.mahdollisetArvot_napit.Size = New System.Drawing.Size(202, 485)
        Me.mahdollisetArvot_napit.TabIndex = 8
        Me.mahdollisetArvot_napit.TabStop = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.SystemColors.Control
        Me.Button30.ForeColor = System.Drawing.Color.Black
        Me.Button30.Location = New System.Drawing.Point(97, 439)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(85, 24)
        Me.Button30.TabIndex = 37
        Me.Button30.Text = "OFF"
        Me.Button30.UseVisualStyleBackColor = False
        Me.Button30.Visible = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.SystemColors.Control
        Me.Button29.ForeColor = System.Drawing.Color.Black
        Me.Button29.Location = New System.Drawing.Point(6, 439)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(85, 24)
        Me.Button29.TabIndex = 36
        Me.Button29.Text = "OFF"
        Me.Button29.UseVisualStyleBackColor = False
        Me.Button29.Visible = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.SystemColors.Control
        Me.Button28.ForeColor = System.Drawing.Color.Black
        Me.Button28.Location = New System.Drawing.Point(97, 409)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(85, 24)
        Me.Button28.TabIndex = 35
        Me.Button28.Text = "OFF"
        Me.Button28.UseVisualStyleBackColor = False
        Me.Button28.Visible = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.SystemColors.Control
        Me.Button27.ForeColor = System.Drawing.Color.Black
        Me.Button27.Location = New System.Drawing.Point(97, 379)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(85, 24)
        Me.Button27.TabIndex = 34
        Me.Button27.Text = "OFF"
        Me.Button27.UseVisualStyleBackColor = False
        Me.Button27.Visible = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.SystemColors.Control
        Me.Button26.ForeColor = System.Drawing.Color.Black
        Me.Button26.Location = New System.Drawing.Point(97, 349)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(85, 24)
        Me.Button26.TabIndex = 33
        Me.Button26.Text = "OFF"
        Me.Button26.UseVisualStyleBackColor = False
        Me.Button26.Visible = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.SystemColors.Control
        Me.Button25.ForeColor = System.Drawing.Color.Black
        Me.Button25.Location = New System.Drawing.Point(97, 319)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(85, 24)
        Me.Button25.TabIndex = 32
        Me.Button25.Text = "OFF"
        Me.Button25.UseVisualStyleBackColor = False
        Me.Button25.Visible = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.SystemColors.Control
        Me.Button24.ForeColor = System.Drawing.Color.Black
        Me.Button24.Location = New System.Drawing.Point(97, 289)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(85, 24)
        Me.Button24.TabIndex = 31
        Me.Button24.Text = "OFF"
        Me.Button24.UseVisualStyleBackColor = False
        Me.Button24.Visible = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.SystemColors.Control
        Me.Button23.ForeColor = System.Drawing.Color.Black
        Me.Button23.Location = New System.Drawing.Point(97, 259)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(85, 24)
        Me.Button23.TabIndex = 30
        Me.Button23.Text = "OFF"
        Me.Button23.UseVisualStyleBackColor = False
        Me.Button23.Visible = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.SystemColors.Control
        Me.Button22.ForeColor = System.Drawing.Color.Black
        Me.Button22.Location = New System.Drawing.Point(97, 229)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(85, 24)
        Me.Button22.TabIndex = 29
        Me.Button22.Text = "OFF"
        Me.Button22.UseVisualStyleBackColor = False
        Me.Button22.Visible = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.SystemColors.Control
        Me.Button21.ForeColor = System.Drawing.Color.Black
        Me.Button21.Location = New System.Drawing.Point(97, 199)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(85, 24)
        Me.Button21.TabIndex = 28
        Me.Button21.Text = "OFF"
        Me.Button21.UseVisualStyleBackColor = False
        Me.Button21.Visible = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.SystemColors.Control
        Me.Button20.ForeColor = System.Drawing.Color.Black
        Me.Button20.Location = New System.Drawing.Point(97, 169)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(85, 24)
        Me.Button20.TabIndex = 27
        Me.Button20.Text = "OFF"
        Me.Button20.UseVisualStyleBackColor = False
        Me.Button20.Visible = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.Control
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Location = New System.Drawing.Point(97, 139)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(85, 24)
        Me.Button19.TabIndex = 26
        Me.Button19.Text = "OFF"
        Me.Button19.UseVisualStyleBackColor = False
        Me.Button19.Visible = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.Control
        Me.Button18.ForeColor = System.Drawing.Color.Black
        Me.Button18.Location = New System.Drawing.Point(97, 109)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(85, 24)
        Me.Button18.TabIndex = 25
        Me.Button18.Text = "OFF"
        Me.Button18.UseVisualStyleBackColor = False
        Me.Button18.Visible = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.Control
        Me.Button17.ForeColor = System.Drawing.Color.Black
        Me.Button17.Location = New System.Drawing.Point(97, 79)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(85, 24)
        Me.Button17.TabIndex = 24
        Me.Button17.Text = "OFF"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.Control
        Me.Button16.ForeColor = System.Drawing.Color.Black
        Me.Button16.Location = New System.Drawing.Point(97, 49)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(85, 24)
        Me.Button16.TabIndex = 23
        Me.Button16.Text = "OFF"
        Me.Button16.UseVisualStyleBackColor = False
        Me.Button16.Visible = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.SystemColors.Control
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Location = New System.Drawing.Point(97, 19)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(85, 24)
        Me.Button15.TabIndex = 22
        Me.Button15.Text = "OFF"
        Me.Button15.UseVisualStyleBackColor = False
        Me.Button15.Visible = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.Control
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Location = New System.Drawing.Point(6, 409)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(85, 24)
        Me.Button14.TabIndex = 21
        Me.Button14.Text = "OFF"
        Me.Button14.UseVisualStyleBackColor = False
        Me.Button14.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.SystemColors.Control
        Me.Button13.ForeColor = System.Drawing.Color.Black
        Me.Button13.Location = New System.Drawing.Point(6, 379)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(85, 24)
        Me.Button13.TabIndex = 20
        Me.Button13.Text = "OFF"
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button13.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.Control
        Me.Button12.ForeColor = System.Drawing.Color.Black
        Me.Button12.Location = New System.Drawing.Point(6, 349)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(85, 24)
        Me.Button12.TabIndex = 19
        Me.Button12.Text = "OFF"
        Me.Button12.UseVisualStyleBackColor = False
        Me.Button12.Visible = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Control
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Location = New System.Drawing.Point(6, 319)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(85, 24)
        Me.Button11.TabIndex = 18
        Me.Button11.Text = "OFF"
        Me.Button11.UseVisualStyleBackColor = False
        Me.Button11.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.Location = New System.Drawing.Point(6, 289)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(85, 24)
        Me.Button10.TabIndex = 15
        Me.Button10.Text = "OFF"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Location = New System.Drawing.Point(6, 259)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(85, 24)
        Me.Button9.TabIndex = 14
        Me.Button9.Text = "OFF"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(6, 229)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(85, 24)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "OFF"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(6, 199)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(85, 24)
        Me.Button7.TabIndex = 12
        Me.Button7.Text = "OFF"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(6, 169)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(85, 24)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = "OFF"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(6, 139)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(85, 24)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "OFF"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(6, 109)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 24)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "OFF"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(6, 79)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 24)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "OFF"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(6, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 24)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "ON"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(6, 49)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 24)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "OFF"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(14, 391)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(540, 106)
        Me.TabControl1.TabIndex = 18
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(532, 80)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(532, 80)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TrackBar1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(565, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(137, 92)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(26, 100)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(412, 31)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "0"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(6, 44)
        Me.TrackBar1.Maximum = 65535
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(125, 45)
        Me.TrackBar1.TabIndex = 1
        '
        'mahdollisetarvot
        '
        Me.mahdollisetarvot.BackColor = System.Drawing.SystemColors.Control
        Me.mahdollisetarvot.Controls.Add(Me.txtMax)
        Me.mahdollisetarvot.Controls.Add(Me.Label3)
        Me.mahdollisetarvot.Controls.Add(Me.txtMin)
        Me.mahdollisetarvot.Controls.Add(Me.Label2)
        Me.mahdollisetarvot.Location = New System.Drawing.Point(565, 12)
        Me.mahdollisetarvot.Name = "mahdollisetarvot"
        Me.mahdollisetarvot.Size = New System.Drawing.Size(137, 62)
        Me.mahdollisetarvot.TabIndex = 4
        Me.mahdollisetarvot.TabStop = False
        Me.mahdollisetarvot.Text = "Mahdolliset arvot"
        '
        'txtMax
        '
        Me.txtMax.BackColor = System.Drawing.SystemColors.Control
        Me.txtMax.Location = New System.Drawing.Point(69, 32)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(59, 20)
        Me.txtMax.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Maksimi"
        '
        'txtMin
        '
        Me.txtMin.BackColor = System.Drawing.SystemColors.Control
        Me.txtMin.Location = New System.Drawing.Point(4, 32)
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(59, 20)
        Me.txtMin.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Minimi"
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.None
        Me.C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Rows
        Me.C1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C1FlexGrid1.CausesValidation = False
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid1.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.C1FlexGrid1.Location = New System.Drawing.Point(14, 19)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 32
        Me.C1FlexGrid1.Rows.DefaultSize = 21
        Me.C1FlexGrid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid1.Size = New System.Drawing.Size(546, 353)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 0
        Me.C1FlexGrid1.Tree.LineColor = System.Drawing.Color.Gray
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'asetusForm
        '
        Me.AllowDrop = True
        Me.C1SizerLight1.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1280, 624)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.Name = "asetusForm"
        Me.Text = "Asetukset"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.groupInputText.ResumeLayout(False)
        Me.groupInputText.PerformLayout()
        Me.mahdollisetArvot_napit.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mahdollisetarvot.ResumeLayout(False)
        Me.mahdollisetarvot.PerformLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button_cancel As System.Windows.Forms.Button
    Friend WithEvents Button_ok As System.Windows.Forms.Button
    Friend WithEvents C1SizerLight1 As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents mahdollisetarvot As System.Windows.Forms.GroupBox

End Class
