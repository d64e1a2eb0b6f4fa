<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTkeruu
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTkeruu))
        Me.C1Chart1 = New C1.Win.C1Chart.C1Chart
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.C1CommandMenu1 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandMenu2 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.c1Command1 = New C1.Win.C1Command.C1Command
        Me.c1Command2 = New C1.Win.C1Command.C1Command
        Me.C1CommandMenu3 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command3 = New C1.Win.C1Command.C1Command
        Me.C1CommandMenu4 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command4 = New C1.Win.C1Command.C1Command
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command5 = New C1.Win.C1Command.C1Command
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TiedostoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TallennaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AvaaTiedonkeruuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.C1MainMenu1 = New C1.Win.C1Command.C1MainMenu
        Me.C1CommandAvaa = New C1.Win.C1Command.C1CommandLink
        Me.C1SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.C1Chart2 = New C1.Win.C1Chart.C1Chart
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChannelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.v = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandMenu5 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command6 = New C1.Win.C1Command.C1Command
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.C1Command7 = New C1.Win.C1Command.C1Command
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Chart1
        '
        Me.C1Chart1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1Chart1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1Chart1.Interaction.RotateData = "AxisX;Control;Left"
        Me.C1Chart1.Interaction.ScaleData = "AxesXY;Control;Left"
        Me.C1Chart1.Interaction.TranslationData = "AxesXY;Shift;Left"
        Me.C1Chart1.Interaction.ZoomData = "AxesXY;Alt;Left"
        Me.C1Chart1.Location = New System.Drawing.Point(0, 595)
        Me.C1Chart1.Margin = New System.Windows.Forms.Padding(1)
        Me.C1Chart1.Name = "C1Chart1"
        Me.C1Chart1.PropBag = resources.GetString("C1Chart1.PropBag")
        Me.C1Chart1.Size = New System.Drawing.Size(1111, 150)
        Me.C1Chart1.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu1)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu2)
        Me.C1CommandHolder1.Commands.Add(Me.c1Command1)
        Me.C1CommandHolder1.Commands.Add(Me.c1Command2)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu3)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command5)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu5)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command6)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command7)
        Me.C1CommandHolder1.Owner = Me
        '
        'C1CommandMenu1
        '
        Me.C1CommandMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink3})
        Me.C1CommandMenu1.HideNonRecentLinks = False
        Me.C1CommandMenu1.Icon = CType(resources.GetObject("C1CommandMenu1.Icon"), System.Drawing.Icon)
        Me.C1CommandMenu1.Name = "C1CommandMenu1"
        Me.C1CommandMenu1.Text = "AvaaTiedonkeruu"
        Me.C1CommandMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003Luna
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Text = "New Command"
        '
        'C1CommandMenu2
        '
        Me.C1CommandMenu2.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink4})
        Me.C1CommandMenu2.HideNonRecentLinks = False
        Me.C1CommandMenu2.Image = CType(resources.GetObject("C1CommandMenu2.Image"), System.Drawing.Image)
        Me.C1CommandMenu2.Name = "C1CommandMenu2"
        Me.C1CommandMenu2.Text = "TallennaTiedonkeruu"
        Me.C1CommandMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003Luna
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.Text = "New Command"
        '
        'c1Command1
        '
        Me.c1Command1.Image = CType(resources.GetObject("c1Command1.Image"), System.Drawing.Image)
        Me.c1Command1.Name = "c1Command1"
        Me.c1Command1.Text = "Open"
        '
        'c1Command2
        '
        Me.c1Command2.Image = CType(resources.GetObject("c1Command2.Image"), System.Drawing.Image)
        Me.c1Command2.Name = "c1Command2"
        Me.c1Command2.Text = "&Save"
        '
        'C1CommandMenu3
        '
        Me.C1CommandMenu3.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2})
        Me.C1CommandMenu3.HideNonRecentLinks = False
        Me.C1CommandMenu3.Name = "C1CommandMenu3"
        Me.C1CommandMenu3.Text = "TALLENNA"
        Me.C1CommandMenu3.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003Luna
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.C1Command3
        '
        'C1Command3
        '
        Me.C1Command3.Name = "C1Command3"
        Me.C1Command3.Text = "New Command"
        '
        'C1CommandMenu4
        '
        Me.C1CommandMenu4.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink7, Me.C1CommandLink1})
        Me.C1CommandMenu4.HideNonRecentLinks = False
        Me.C1CommandMenu4.Name = "C1CommandMenu4"
        Me.C1CommandMenu4.Text = "TIEDOSTO"
        Me.C1CommandMenu4.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003Luna
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.C1Command4
        '
        'C1Command4
        '
        Me.C1Command4.Name = "C1Command4"
        Me.C1Command4.Text = "Avaa"
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.Command = Me.C1Command5
        Me.C1CommandLink1.SortOrder = 1
        '
        'C1Command5
        '
        Me.C1Command5.Name = "C1Command5"
        Me.C1Command5.Text = "Tallenna"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiedostoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 21)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1111, 720)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TiedostoToolStripMenuItem
        '
        Me.TiedostoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TallennaToolStripMenuItem, Me.AvaaTiedonkeruuToolStripMenuItem})
        Me.TiedostoToolStripMenuItem.Name = "TiedostoToolStripMenuItem"
        Me.TiedostoToolStripMenuItem.Size = New System.Drawing.Size(65, 716)
        Me.TiedostoToolStripMenuItem.Text = "Tiedosto"
        Me.TiedostoToolStripMenuItem.Visible = False
        '
        'TallennaToolStripMenuItem
        '
        Me.TallennaToolStripMenuItem.Name = "TallennaToolStripMenuItem"
        Me.TallennaToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.TallennaToolStripMenuItem.Text = " Tallenna tiedonkeruu"
        '
        'AvaaTiedonkeruuToolStripMenuItem
        '
        Me.AvaaTiedonkeruuToolStripMenuItem.Name = "AvaaTiedonkeruuToolStripMenuItem"
        Me.AvaaTiedonkeruuToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.AvaaTiedonkeruuToolStripMenuItem.Text = "Avaa tiedonkeruu"
        '
        'C1MainMenu1
        '
        Me.C1MainMenu1.AccessibleName = "Menu Bar"
        Me.C1MainMenu1.CommandHolder = Me.C1CommandHolder1
        Me.C1MainMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandAvaa, Me.v})
        Me.C1MainMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.C1MainMenu1.Name = "C1MainMenu1"
        Me.C1MainMenu1.Size = New System.Drawing.Size(1111, 21)
        Me.C1MainMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003Luna
        '
        'C1CommandAvaa
        '
        Me.C1CommandAvaa.Command = Me.C1CommandMenu4
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.if_previous_7769
        Me.Button1.Location = New System.Drawing.Point(106, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 29)
        Me.Button1.TabIndex = 12
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.if_next_7752
        Me.Button2.Location = New System.Drawing.Point(425, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 29)
        Me.Button2.TabIndex = 13
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.MaskedTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaskedTextBox1.CausesValidation = False
        Me.MaskedTextBox1.Enabled = False
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.MaskedTextBox1.Location = New System.Drawing.Point(64, 56)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(120, 24)
        Me.MaskedTextBox1.TabIndex = 14
        Me.MaskedTextBox1.TabStop = False
        Me.MaskedTextBox1.Text = "0 / 0"
        Me.MaskedTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MaskedTextBox1.Visible = False
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.in1
        Me.Button3.Location = New System.Drawing.Point(354, 21)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 29)
        Me.Button3.TabIndex = 16
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.out1
        Me.Button4.Location = New System.Drawing.Point(212, 21)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(65, 29)
        Me.Button4.TabIndex = 15
        Me.Button4.UseVisualStyleBackColor = True
        '
        'C1Chart2
        '
        Me.C1Chart2.AutoScroll = True
        Me.C1Chart2.BackColor = System.Drawing.Color.DimGray
        Me.C1Chart2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1Chart2.Interaction.RotateData = "AxisX;Control;Left"
        Me.C1Chart2.Interaction.ScaleData = "AxesXY;Control;Left"
        Me.C1Chart2.Interaction.TranslationData = "AxesXY;Shift;Left"
        Me.C1Chart2.Interaction.ZoomData = "AxesXY;Alt;Left"
        Me.C1Chart2.Location = New System.Drawing.Point(224, 61)
        Me.C1Chart2.Margin = New System.Windows.Forms.Padding(1)
        Me.C1Chart2.Name = "C1Chart2"
        Me.C1Chart2.PropBag = resources.GetString("C1Chart2.PropBag")
        Me.C1Chart2.Size = New System.Drawing.Size(907, 369)
        Me.C1Chart2.TabIndex = 19
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.extends
        Me.Button5.Location = New System.Drawing.Point(283, 21)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 29)
        Me.Button5.TabIndex = 21
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.beginning
        Me.Button6.Location = New System.Drawing.Point(0, 21)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 29)
        Me.Button6.TabIndex = 23
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(699, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "DATALOG_CUR:"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(124, 26)
        '
        'ChannelsToolStripMenuItem
        '
        Me.ChannelsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectDefaultToolStripMenuItem, Me.ClearAllToolStripMenuItem})
        Me.ChannelsToolStripMenuItem.Name = "ChannelsToolStripMenuItem"
        Me.ChannelsToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ChannelsToolStripMenuItem.Text = "Channels"
        '
        'SelectDefaultToolStripMenuItem
        '
        Me.SelectDefaultToolStripMenuItem.Name = "SelectDefaultToolStripMenuItem"
        Me.SelectDefaultToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SelectDefaultToolStripMenuItem.Text = "Select Default"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ClearAllToolStripMenuItem.Text = "Clear all"
        '
        'v
        '
        Me.v.Command = Me.C1CommandMenu5
        Me.v.SortOrder = 1
        '
        'C1CommandMenu5
        '
        Me.C1CommandMenu5.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink6, Me.C1CommandLink8})
        Me.C1CommandMenu5.HideNonRecentLinks = False
        Me.C1CommandMenu5.Name = "C1CommandMenu5"
        Me.C1CommandMenu5.Text = "VALITSE"
        Me.C1CommandMenu5.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003Luna
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.C1Command6
        Me.C1CommandLink8.SortOrder = 1
        Me.C1CommandLink8.Text = "Valitse oletuskanavat"
        '
        'C1Command6
        '
        Me.C1Command6.Name = "C1Command6"
        Me.C1Command6.Text = "New Command"
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.Command = Me.C1Command7
        '
        'C1Command7
        '
        Me.C1Command7.Name = "C1Command7"
        Me.C1Command7.Text = "Poista valinnat"
        '
        'frmTkeruu
        '
        Me.C1SizerLight1.SetAutoResize(Me, True)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1CommandHolder1.SetC1Command(Me, Me.C1CommandMenu1)
        Me.ClientSize = New System.Drawing.Size(1111, 741)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.C1Chart2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1Chart1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.C1MainMenu1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmTkeruu"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Tiedonkeruu"
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1Chart1 As C1.Win.C1Chart.C1Chart
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents C1CommandMenu1 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu2 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents c1Command1 As C1.Win.C1Command.C1Command
    Friend WithEvents c1Command2 As C1.Win.C1Command.C1Command
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TiedostoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TallennaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvaaTiedonkeruuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C1CommandMenu3 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu4 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1MainMenu1 As C1.Win.C1Command.C1MainMenu
    Friend WithEvents C1CommandAvaa As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command3 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command4 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command5 As C1.Win.C1Command.C1Command
    Friend WithEvents C1SizerLight1 As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents C1Chart2 As C1.Win.C1Chart.C1Chart
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChannelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectDefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C1CommandMenu5 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command6 As C1.Win.C1Command.C1Command
    Friend WithEvents v As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command7 As C1.Win.C1Command.C1Command
End Class
