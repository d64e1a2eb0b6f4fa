<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Dim C1GaugeRange1 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange()
        Dim C1GaugeMarks1 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks()
        Dim C1GaugeMarks2 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks()
        Dim C1GaugeLabels1 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels()
        Dim C1GaugeRange2 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange()
        Dim C1GaugeCaption1 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption()
        Dim C1GaugeCaption2 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnIatVoltage = New System.Windows.Forms.Button()
        Me.btnIATlinearization = New System.Windows.Forms.Button()
        Me.btnECTvoltage = New System.Windows.Forms.Button()
        Me.btnECTlinearization = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.textTPS = New System.Windows.Forms.TextBox()
        Me.TextInfo = New System.Windows.Forms.TextBox()
        Me.C1Gauge6 = New C1.Win.C1Gauge.C1Gauge()
        Me.C1RadialGauge4 = New C1.Win.C1Gauge.C1RadialGauge()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.btnOILvoltage = New System.Windows.Forms.Button()
        Me.btnOILlinearization = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnLambdaLinearization = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1Gauge6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "tksaato_prosentti.png")
        Me.ImageList1.Images.SetKeyName(1, "tksaato_prosentti_.png")
        Me.ImageList1.Images.SetKeyName(2, "tksaato_rpm_.png")
        Me.ImageList1.Images.SetKeyName(3, "turbo_bar.png")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 510)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Sulje"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(23, 54)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox4.TabIndex = 4
        Me.CheckBox4.Text = "S2.2 TPS minimi"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(23, 77)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(138, 17)
        Me.CheckBox5.TabIndex = 7
        Me.CheckBox5.Text = "S7.0 TPS 26x26 otsikot"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(17, 134)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(170, 36)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "Muuta arvot säätötiedostoon"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Location = New System.Drawing.Point(23, 100)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(138, 17)
        Me.CheckBox6.TabIndex = 8
        Me.CheckBox6.Text = "S7.3 TPS 13x13 otsikot"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox3)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(654, 473)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Temperature"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.btnIatVoltage)
        Me.GroupBox3.Controls.Add(Me.btnIATlinearization)
        Me.GroupBox3.Controls.Add(Me.btnECTvoltage)
        Me.GroupBox3.Controls.Add(Me.btnECTlinearization)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.ComboBox3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(610, 379)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Temperature sensors"
        '
        'btnIatVoltage
        '
        Me.btnIatVoltage.Location = New System.Drawing.Point(23, 190)
        Me.btnIatVoltage.Name = "btnIatVoltage"
        Me.btnIatVoltage.Size = New System.Drawing.Size(242, 24)
        Me.btnIatVoltage.TabIndex = 72
        Me.btnIatVoltage.Text = "Air temp header table"
        Me.btnIatVoltage.UseVisualStyleBackColor = True
        '
        'btnIATlinearization
        '
        Me.btnIATlinearization.Location = New System.Drawing.Point(23, 220)
        Me.btnIATlinearization.Name = "btnIATlinearization"
        Me.btnIATlinearization.Size = New System.Drawing.Size(242, 24)
        Me.btnIATlinearization.TabIndex = 71
        Me.btnIATlinearization.Text = "Air temp linearization"
        Me.btnIATlinearization.UseVisualStyleBackColor = True
        '
        'btnECTvoltage
        '
        Me.btnECTvoltage.Location = New System.Drawing.Point(23, 67)
        Me.btnECTvoltage.Name = "btnECTvoltage"
        Me.btnECTvoltage.Size = New System.Drawing.Size(242, 24)
        Me.btnECTvoltage.TabIndex = 70
        Me.btnECTvoltage.Text = "Engine temp header table"
        Me.btnECTvoltage.UseVisualStyleBackColor = True
        '
        'btnECTlinearization
        '
        Me.btnECTlinearization.Location = New System.Drawing.Point(23, 97)
        Me.btnECTlinearization.Name = "btnECTlinearization"
        Me.btnECTlinearization.Size = New System.Drawing.Size(242, 24)
        Me.btnECTlinearization.TabIndex = 69
        Me.btnECTlinearization.Text = "Engine temp linearization"
        Me.btnECTlinearization.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(275, 162)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(114, 20)
        Me.Button6.TabIndex = 68
        Me.Button6.Text = "( OK )"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(277, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(114, 20)
        Me.Button5.TabIndex = 67
        Me.Button5.Text = "( OK )"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(547, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Checksum"
        Me.Label19.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(545, 163)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Label18"
        Me.Label18.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(547, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Label15"
        Me.Label15.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"ALVATRA linear sensor", "Bosch IAT  v1", "Bosch Audi S2", "Ford IAT (needs 22k pullup resistor)", "Custom"})
        Me.ComboBox3.Location = New System.Drawing.Point(20, 163)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(245, 21)
        Me.ComboBox3.TabIndex = 18
        Me.ComboBox3.Text = "ALVATRA linear sensor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "IAT (Intake air temp)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "ECT (Engine coolant temp)"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"ALVATRA linear sensor", "Bosch type ECT sensor v1", "Marelli ECT sensor (Cosworth)", "Ford ECT sensor  (change pullup to 22kohm)", "Mini ECT sensor (change pullup to 10kohm)", "Custom"})
        Me.ComboBox2.Location = New System.Drawing.Point(22, 40)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(245, 21)
        Me.ComboBox2.TabIndex = 66
        Me.ComboBox2.Text = "ALVATRA linear sensor"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(419, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Checksum"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(654, 473)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TPS-calibration"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.textTPS)
        Me.GroupBox1.Controls.Add(Me.TextInfo)
        Me.GroupBox1.Controls.Add(Me.C1Gauge6)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(630, 361)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TPS"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 167)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(618, 188)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Valitse muutettavat säätöarvot"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(23, 54)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(212, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "S2.2 TPS minimi kaasupolkimen asento"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(23, 77)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "S7.0 TPS 26x26 kartastojen otsikot"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(17, 134)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(170, 36)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Muuta arvot säätötiedostoon"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(23, 100)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox3.TabIndex = 8
        Me.CheckBox3.Text = "S7.3 TPS 13x13 kartastojen otsikot"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'textTPS
        '
        Me.textTPS.BackColor = System.Drawing.SystemColors.Control
        Me.textTPS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textTPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textTPS.Location = New System.Drawing.Point(242, 142)
        Me.textTPS.Name = "textTPS"
        Me.textTPS.Size = New System.Drawing.Size(94, 19)
        Me.textTPS.TabIndex = 15
        Me.textTPS.Text = "-"
        Me.textTPS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextInfo
        '
        Me.TextInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TextInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextInfo.ForeColor = System.Drawing.Color.Red
        Me.TextInfo.Location = New System.Drawing.Point(390, 16)
        Me.TextInfo.Multiline = True
        Me.TextInfo.Name = "TextInfo"
        Me.TextInfo.Size = New System.Drawing.Size(213, 72)
        Me.TextInfo.TabIndex = 14
        '
        'C1Gauge6
        '
        Me.C1Gauge6.FramesPerSecond = 100.0R
        Me.C1Gauge6.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1RadialGauge4})
        Me.C1Gauge6.Location = New System.Drawing.Point(210, 16)
        Me.C1Gauge6.Name = "C1Gauge6"
        Me.C1Gauge6.Size = New System.Drawing.Size(157, 132)
        Me.C1Gauge6.TabIndex = 12
        Me.C1Gauge6.ViewTag = CType(644275901692060460, Long)
        '
        'C1RadialGauge4
        '
        Me.C1RadialGauge4.Cap.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange1.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.In
        C1GaugeRange1.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeRange1.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange1.Location = 100.0R
        C1GaugeRange1.ViewTag = CType(722891488581389362, Long)
        C1GaugeRange1.Width = 1.0R
        C1GaugeMarks1.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.In
        C1GaugeMarks1.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks1.Interval = 1.0R
        C1GaugeMarks1.Length = 11.0R
        C1GaugeMarks1.Location = 100.0R
        C1GaugeMarks1.ViewTag = CType(723172963914405645, Long)
        C1GaugeMarks1.Width = 1.0R
        C1GaugeMarks2.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.In
        C1GaugeMarks2.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks2.Interval = 0.1R
        C1GaugeMarks2.Length = 8.0R
        C1GaugeMarks2.Location = 100.0R
        C1GaugeMarks2.ViewTag = CType(723735915970407194, Long)
        C1GaugeMarks2.Width = 1.0R
        C1GaugeLabels1.FontSize = 14.0R
        C1GaugeLabels1.Interval = 0.5R
        C1GaugeLabels1.Location = 78.0R
        C1GaugeLabels1.ViewTag = CType(723454439467203904, Long)
        C1GaugeRange2.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.In
        C1GaugeRange2.Location = 0.0R
        C1GaugeRange2.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.Overall
        C1GaugeRange2.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(7500.0R, -1, System.Drawing.Color.Empty, 1.0R, CType(657223783036375636, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(9000.0R, -1, System.Drawing.Color.Red, 1.0R, CType(656942307967321230, Long))})
        C1GaugeRange2.ViewTag = CType(655816407303291106, Long)
        C1GaugeRange2.Width = 0.0R
        Me.C1RadialGauge4.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange1, C1GaugeMarks1, C1GaugeMarks2, C1GaugeLabels1, C1GaugeRange2})
        C1GaugeCaption1.CenterPointY = 0.8R
        C1GaugeCaption1.FontSize = 12.0R
        C1GaugeCaption1.Text = "Throttle"
        C1GaugeCaption2.CenterPointY = 0.3R
        C1GaugeCaption2.FontSize = 12.0R
        C1GaugeCaption2.Text = "Voltage"
        Me.C1RadialGauge4.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeCaption1, C1GaugeCaption2})
        Me.C1RadialGauge4.Maximum = 5.0R
        Me.C1RadialGauge4.Name = "C1RadialGauge4"
        Me.C1RadialGauge4.Pointer.Filling.Color = System.Drawing.Color.Red
        Me.C1RadialGauge4.Pointer.Length = 110.0R
        Me.C1RadialGauge4.Pointer.Shape = C1.Win.C1Gauge.C1GaugePointerShape.Triangle
        Me.C1RadialGauge4.PointerOriginY = 0.55R
        Me.C1RadialGauge4.Radius = 0.53R
        Me.C1RadialGauge4.Viewport.AspectPinY = 0.5R
        Me.C1RadialGauge4.Viewport.AspectRatio = 1.15R
        Me.C1RadialGauge4.ViewTag = CType(722328536372422518, Long)
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox3.Location = New System.Drawing.Point(112, 91)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(81, 20)
        Me.TextBox3.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "TPS_min / Volt"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(390, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(213, 36)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "TPS automaatti kalibroniti "
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.Location = New System.Drawing.Point(112, 52)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(81, 20)
        Me.TextBox2.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.Location = New System.Drawing.Point(112, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(81, 20)
        Me.TextBox1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "TPS 100% / Volt"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TPS 0% / Volt"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(2, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(662, 500)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(654, 473)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Datalog"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(425, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "UNIT"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(364, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "DEC"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(295, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 13)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "MAX"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(240, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "MIN"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(101, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "NAME"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "ANALOG1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "ANALOG1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "ANALOG1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "ANALOG1"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 500
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Enabled = True
        Me.Timer5.Interval = 2000
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 1000
        '
        'btnOILvoltage
        '
        Me.btnOILvoltage.Location = New System.Drawing.Point(6, 60)
        Me.btnOILvoltage.Name = "btnOILvoltage"
        Me.btnOILvoltage.Size = New System.Drawing.Size(242, 24)
        Me.btnOILvoltage.TabIndex = 78
        Me.btnOILvoltage.Text = "Oil temp header table"
        Me.btnOILvoltage.UseVisualStyleBackColor = True
        '
        'btnOILlinearization
        '
        Me.btnOILlinearization.Location = New System.Drawing.Point(6, 90)
        Me.btnOILlinearization.Name = "btnOILlinearization"
        Me.btnOILlinearization.Size = New System.Drawing.Size(242, 24)
        Me.btnOILlinearization.TabIndex = 77
        Me.btnOILlinearization.Text = "Oil temp linearization"
        Me.btnOILlinearization.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(259, 34)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(114, 20)
        Me.Button10.TabIndex = 76
        Me.Button10.Text = "( OK )"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(400, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 75
        Me.Label20.Text = "Label20"
        Me.Label20.Visible = False
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"ALVATRA linear sensor", "Bosch type ECT sensor v1", "Marelli ECT sensor (Cosworth)", "Ford ECT sensor  (change pullup to 22kohm)", "Mini ECT sensor (change pullup to 10kohm)", "Custom"})
        Me.ComboBox4.Location = New System.Drawing.Point(4, 33)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(245, 21)
        Me.ComboBox4.TabIndex = 79
        Me.ComboBox4.Text = "ALVATRA linear sensor"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnOILvoltage)
        Me.GroupBox5.Controls.Add(Me.Button10)
        Me.GroupBox5.Controls.Add(Me.ComboBox4)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.btnOILlinearization)
        Me.GroupBox5.Location = New System.Drawing.Point(18, 256)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(574, 123)
        Me.GroupBox5.TabIndex = 80
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "OIL temperature"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(654, 473)
        Me.TabPage3.TabIndex = 7
        Me.TabPage3.Text = "Lambda"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnLambdaLinearization)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Location = New System.Drawing.Point(17, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(610, 81)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lambda WB (alvatra 21)"
        '
        'btnLambdaLinearization
        '
        Me.btnLambdaLinearization.Location = New System.Drawing.Point(23, 48)
        Me.btnLambdaLinearization.Name = "btnLambdaLinearization"
        Me.btnLambdaLinearization.Size = New System.Drawing.Size(242, 24)
        Me.btnLambdaLinearization.TabIndex = 72
        Me.btnLambdaLinearization.Text = "Lambda WB linearization table"
        Me.btnLambdaLinearization.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(277, 25)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(114, 20)
        Me.Button7.TabIndex = 68
        Me.Button7.Text = "( OK )"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(545, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Label17"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"PLX [10-20 AFR]", "Innovate [7.35-23 AFR]", "AFR 9-19  [9-19 AFR]", "Custom"})
        Me.ComboBox1.Location = New System.Drawing.Point(23, 24)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(245, 21)
        Me.ComboBox1.TabIndex = 14
        Me.ComboBox1.Text = "PLX controller [10-20 AFR]"
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 539)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSetup"
        Me.Text = "Setup Wizzard"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.C1Gauge6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents textTPS As System.Windows.Forms.TextBox
    Friend WithEvents TextInfo As System.Windows.Forms.TextBox
    Friend WithEvents C1Gauge6 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1RadialGauge4 As C1.Win.C1Gauge.C1RadialGauge
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnECTlinearization As System.Windows.Forms.Button
    Friend WithEvents btnECTvoltage As System.Windows.Forms.Button
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents btnIatVoltage As System.Windows.Forms.Button
    Friend WithEvents btnIATlinearization As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents btnOILvoltage As System.Windows.Forms.Button
    Friend WithEvents btnOILlinearization As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLambdaLinearization As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
