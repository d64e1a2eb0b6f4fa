<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapTiedostonMuuntaminen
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
        Me.txtTiedostonNimi = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkSeos = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtKerroin = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPerusaukioloaika = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSuutinlisa = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkMapOtsikot = New System.Windows.Forms.CheckBox
        Me.chkTpsOtsikot = New System.Windows.Forms.CheckBox
        Me.chkRpmOtsikot = New System.Windows.Forms.CheckBox
        Me.chkYleiset = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRpmRajoitin = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtKartastonMinimiRpm = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOhjaustapa = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtKuormitusMin = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtKuormitusMax = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkSytka = New System.Windows.Forms.CheckBox
        Me.ButtonMuunna = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTiedostonNimi
        '
        Me.txtTiedostonNimi.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtTiedostonNimi.Location = New System.Drawing.Point(96, 12)
        Me.txtTiedostonNimi.Name = "txtTiedostonNimi"
        Me.txtTiedostonNimi.Size = New System.Drawing.Size(299, 20)
        Me.txtTiedostonNimi.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tiedoston nimi:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSeos)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtKerroin)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPerusaukioloaika)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSuutinlisa)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 105)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seos kartasto"
        '
        'chkSeos
        '
        Me.chkSeos.AutoSize = True
        Me.chkSeos.Checked = True
        Me.chkSeos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSeos.Location = New System.Drawing.Point(296, 0)
        Me.chkSeos.Name = "chkSeos"
        Me.chkSeos.Size = New System.Drawing.Size(49, 17)
        Me.chkSeos.TabIndex = 11
        Me.chkSeos.Text = "Siirrä"
        Me.chkSeos.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Kerroin:"
        '
        'txtKerroin
        '
        Me.txtKerroin.Location = New System.Drawing.Point(148, 70)
        Me.txtKerroin.Name = "txtKerroin"
        Me.txtKerroin.Size = New System.Drawing.Size(116, 20)
        Me.txtKerroin.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Perusaukioloaika [us]"
        '
        'txtPerusaukioloaika
        '
        Me.txtPerusaukioloaika.Location = New System.Drawing.Point(148, 25)
        Me.txtPerusaukioloaika.Name = "txtPerusaukioloaika"
        Me.txtPerusaukioloaika.Size = New System.Drawing.Size(116, 20)
        Me.txtPerusaukioloaika.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Suutin lisä kartastolla: "
        '
        'txtSuutinlisa
        '
        Me.txtSuutinlisa.Location = New System.Drawing.Point(148, 48)
        Me.txtSuutinlisa.Name = "txtSuutinlisa"
        Me.txtSuutinlisa.Size = New System.Drawing.Size(116, 20)
        Me.txtSuutinlisa.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkMapOtsikot)
        Me.GroupBox2.Controls.Add(Me.chkTpsOtsikot)
        Me.GroupBox2.Controls.Add(Me.chkRpmOtsikot)
        Me.GroupBox2.Controls.Add(Me.chkYleiset)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtRpmRajoitin)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtKartastonMinimiRpm)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtOhjaustapa)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtKuormitusMin)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TxtKuormitusMax)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 238)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Yleiset"
        '
        'chkMapOtsikot
        '
        Me.chkMapOtsikot.AutoSize = True
        Me.chkMapOtsikot.Checked = True
        Me.chkMapOtsikot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMapOtsikot.Location = New System.Drawing.Point(15, 170)
        Me.chkMapOtsikot.Name = "chkMapOtsikot"
        Me.chkMapOtsikot.Size = New System.Drawing.Size(151, 17)
        Me.chkMapOtsikot.TabIndex = 20
        Me.chkMapOtsikot.Text = "MAP otsikot (26x26 kartat)"
        Me.chkMapOtsikot.UseVisualStyleBackColor = True
        '
        'chkTpsOtsikot
        '
        Me.chkTpsOtsikot.AutoSize = True
        Me.chkTpsOtsikot.Checked = True
        Me.chkTpsOtsikot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTpsOtsikot.Location = New System.Drawing.Point(15, 193)
        Me.chkTpsOtsikot.Name = "chkTpsOtsikot"
        Me.chkTpsOtsikot.Size = New System.Drawing.Size(149, 17)
        Me.chkTpsOtsikot.TabIndex = 19
        Me.chkTpsOtsikot.Text = "TPS otsikot (26x26 kartat)"
        Me.chkTpsOtsikot.UseVisualStyleBackColor = True
        '
        'chkRpmOtsikot
        '
        Me.chkRpmOtsikot.AutoSize = True
        Me.chkRpmOtsikot.Checked = True
        Me.chkRpmOtsikot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRpmOtsikot.Location = New System.Drawing.Point(15, 216)
        Me.chkRpmOtsikot.Name = "chkRpmOtsikot"
        Me.chkRpmOtsikot.Size = New System.Drawing.Size(180, 17)
        Me.chkRpmOtsikot.TabIndex = 18
        Me.chkRpmOtsikot.Text = "Kierrosluku otsikot (26x26 kartat)"
        Me.chkRpmOtsikot.UseVisualStyleBackColor = True
        '
        'chkYleiset
        '
        Me.chkYleiset.AutoSize = True
        Me.chkYleiset.Checked = True
        Me.chkYleiset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYleiset.Location = New System.Drawing.Point(296, 0)
        Me.chkYleiset.Name = "chkYleiset"
        Me.chkYleiset.Size = New System.Drawing.Size(49, 17)
        Me.chkYleiset.TabIndex = 13
        Me.chkYleiset.Text = "Siirrä"
        Me.chkYleiset.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Kierroslukurajoitin"
        '
        'txtRpmRajoitin
        '
        Me.txtRpmRajoitin.Location = New System.Drawing.Point(148, 123)
        Me.txtRpmRajoitin.Name = "txtRpmRajoitin"
        Me.txtRpmRajoitin.Size = New System.Drawing.Size(116, 20)
        Me.txtRpmRajoitin.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Kartaston minimi rpm"
        '
        'txtKartastonMinimiRpm
        '
        Me.txtKartastonMinimiRpm.Location = New System.Drawing.Point(148, 97)
        Me.txtKartastonMinimiRpm.Name = "txtKartastonMinimiRpm"
        Me.txtKartastonMinimiRpm.Size = New System.Drawing.Size(116, 20)
        Me.txtKartastonMinimiRpm.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Ohjaustapa"
        '
        'txtOhjaustapa
        '
        Me.txtOhjaustapa.Location = New System.Drawing.Point(148, 19)
        Me.txtOhjaustapa.Name = "txtOhjaustapa"
        Me.txtOhjaustapa.Size = New System.Drawing.Size(116, 20)
        Me.txtOhjaustapa.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Kuormitus minimi"
        '
        'txtKuormitusMin
        '
        Me.txtKuormitusMin.Location = New System.Drawing.Point(148, 45)
        Me.txtKuormitusMin.Name = "txtKuormitusMin"
        Me.txtKuormitusMin.Size = New System.Drawing.Size(116, 20)
        Me.txtKuormitusMin.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Kuormitus maksimi"
        '
        'TxtKuormitusMax
        '
        Me.TxtKuormitusMax.Location = New System.Drawing.Point(148, 71)
        Me.TxtKuormitusMax.Name = "TxtKuormitusMax"
        Me.TxtKuormitusMax.Size = New System.Drawing.Size(116, 20)
        Me.TxtKuormitusMax.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSytka)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 185)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(376, 33)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sytytys kartasto"
        '
        'chkSytka
        '
        Me.chkSytka.AutoSize = True
        Me.chkSytka.Checked = True
        Me.chkSytka.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSytka.Location = New System.Drawing.Point(296, 0)
        Me.chkSytka.Name = "chkSytka"
        Me.chkSytka.Size = New System.Drawing.Size(49, 17)
        Me.chkSytka.TabIndex = 12
        Me.chkSytka.Text = "Siirrä"
        Me.chkSytka.UseVisualStyleBackColor = True
        '
        'ButtonMuunna
        '
        Me.ButtonMuunna.Location = New System.Drawing.Point(15, 468)
        Me.ButtonMuunna.Name = "ButtonMuunna"
        Me.ButtonMuunna.Size = New System.Drawing.Size(377, 39)
        Me.ButtonMuunna.TabIndex = 13
        Me.ButtonMuunna.Text = "SIIRRÄ ARVOT TIEDOSTOSTA"
        Me.ButtonMuunna.UseVisualStyleBackColor = True
        '
        'frmMapTiedostonMuuntaminen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 551)
        Me.Controls.Add(Me.ButtonMuunna)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTiedostonNimi)
        Me.KeyPreview = True
        Me.Name = "frmMapTiedostonMuuntaminen"
        Me.Text = "MapConverter (c)Example Author"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTiedostonNimi As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSuutinlisa As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPerusaukioloaika As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKuormitusMin As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtKuormitusMax As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOhjaustapa As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKerroin As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKartastonMinimiRpm As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRpmRajoitin As System.Windows.Forms.TextBox
    Friend WithEvents chkSeos As System.Windows.Forms.CheckBox
    Friend WithEvents chkYleiset As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSytka As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonMuunna As System.Windows.Forms.Button
    Friend WithEvents chkRpmOtsikot As System.Windows.Forms.CheckBox
    Friend WithEvents chkTpsOtsikot As System.Windows.Forms.CheckBox
    Friend WithEvents chkMapOtsikot As System.Windows.Forms.CheckBox
End Class
