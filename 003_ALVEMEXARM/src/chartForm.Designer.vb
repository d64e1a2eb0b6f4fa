<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chartForm
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.C1Chart3D1 = New C1.Win.C1Chart3D.C1Chart3D()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.lblYksikot = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SeurantaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopioiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MerkinnatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TyhjennaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1Chart3D1
        '
        Me.C1Chart3D1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1Chart3D1.Name = "C1Chart3D1"
        Me.C1Chart3D1.Size = New System.Drawing.Size(700, 24)
        '
        'lblYksikot
        '
        Me.lblYksikot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblYksikot.Name = "lblYksikot"
        Me.lblYksikot.Size = New System.Drawing.Size(700, 20)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 60
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeurantaToolStripMenuItem, Me.KopioiToolStripMenuItem, Me.MerkinnatToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MerkinnatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TyhjennaToolStripMenuItem})
        '
        'chartForm
        '
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.KeyPreview = True
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lblYksikot)
        Me.Controls.Add(Me.C1Chart3D1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "chartForm"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents C1Chart3D1 As C1.Win.C1Chart3D.C1Chart3D
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblYksikot As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SeurantaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopioiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MerkinnatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TyhjennaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
