<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMittarit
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
        Dim C1GaugeRange11 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks11 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeMarks12 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels11 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeRange12 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeCaption11 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Dim C1GaugeCaption12 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Dim C1GaugeRange13 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks13 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeMarks14 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels12 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeCaption13 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Dim C1GaugeCaption14 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Dim C1GaugeRange14 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks15 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels13 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeCaption15 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Dim CommonGradient11 As C1.Win.C1Gauge.CommonGradient = New C1.Win.C1Gauge.CommonGradient
        Dim CommonShape11 As C1.Win.C1Gauge.CommonShape = New C1.Win.C1Gauge.CommonShape
        Dim C1GaugeRange15 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks16 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels14 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeRange16 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks17 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeRectangle11 As C1.Win.C1Gauge.C1GaugeRectangle = New C1.Win.C1Gauge.C1GaugeRectangle
        Dim C1GaugeRange17 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks18 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels15 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeRange18 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeRectangle12 As C1.Win.C1Gauge.C1GaugeRectangle = New C1.Win.C1Gauge.C1GaugeRectangle
        Dim C1GaugeRange19 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks19 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeMarks20 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels16 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeRange20 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeCaption16 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Dim C1GaugeCaption17 As C1.Win.C1Gauge.C1GaugeCaption = New C1.Win.C1Gauge.C1GaugeCaption
        Me.C1SizerLight1 = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1Gauge2 = New C1.Win.C1Gauge.C1Gauge
        Me.C1RadialGauge2 = New C1.Win.C1Gauge.C1RadialGauge
        Me.C1Gauge3 = New C1.Win.C1Gauge.C1Gauge
        Me.C1RadialGauge3 = New C1.Win.C1Gauge.C1RadialGauge
        Me.C1Gauge1 = New C1.Win.C1Gauge.C1Gauge
        Me.C1RadialGauge1 = New C1.Win.C1Gauge.C1RadialGauge
        Me.C1Gauge4 = New C1.Win.C1Gauge.C1Gauge
        Me.C1LinearGauge1 = New C1.Win.C1Gauge.C1LinearGauge
        Me.C1Gauge5 = New C1.Win.C1Gauge.C1Gauge
        Me.C1LinearGauge2 = New C1.Win.C1Gauge.C1LinearGauge
        Me.C1Gauge6 = New C1.Win.C1Gauge.C1Gauge
        Me.C1RadialGauge4 = New C1.Win.C1Gauge.C1RadialGauge
        Me.txtRpm = New System.Windows.Forms.TextBox
        Me.txtMap = New System.Windows.Forms.TextBox
        Me.txtTps = New System.Windows.Forms.TextBox
        Me.txtWB1 = New System.Windows.Forms.TextBox
        Me.txtECT = New System.Windows.Forms.TextBox
        Me.txtACT = New System.Windows.Forms.TextBox
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Gauge2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Gauge3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Gauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Gauge4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Gauge5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Gauge6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'C1Gauge2
        '
        Me.C1Gauge2.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1RadialGauge2})
        Me.C1Gauge2.Location = New System.Drawing.Point(1, 1)
        Me.C1Gauge2.Name = "C1Gauge2"
        Me.C1Gauge2.Size = New System.Drawing.Size(150, 150)
        Me.C1Gauge2.TabIndex = 1
        Me.C1Gauge2.ViewTag = CType(644275901692060460, Long)
        '
        'C1RadialGauge2
        '
        Me.C1RadialGauge2.Cap.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange11.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeRange11.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeRange11.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange11.Location = 100
        C1GaugeRange11.ViewTag = CType(722891488581389362, Long)
        C1GaugeRange11.Width = 1
        C1GaugeMarks11.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeMarks11.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks11.Interval = 1000
        C1GaugeMarks11.Length = 11
        C1GaugeMarks11.Location = 100
        C1GaugeMarks11.ViewTag = CType(723172963914405645, Long)
        C1GaugeMarks11.Width = 1
        C1GaugeMarks12.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeMarks12.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks12.Interval = 200
        C1GaugeMarks12.Length = 8
        C1GaugeMarks12.Location = 100
        C1GaugeMarks12.ViewTag = CType(723735915970407194, Long)
        C1GaugeMarks12.Width = 1
        C1GaugeLabels11.FontSize = 14
        C1GaugeLabels11.Interval = 1000
        C1GaugeLabels11.Location = 78
        C1GaugeLabels11.ViewTag = CType(723454439467203904, Long)
        C1GaugeRange12.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.Segment
        C1GaugeRange12.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(7500, -1, System.Drawing.Color.Empty, 1, CType(657223783036375636, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(9000, -1, System.Drawing.Color.Red, 1, CType(656942307967321230, Long))})
        C1GaugeRange12.ViewTag = CType(655816407303291106, Long)
        Me.C1RadialGauge2.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange11, C1GaugeMarks11, C1GaugeMarks12, C1GaugeLabels11, C1GaugeRange12})
        C1GaugeCaption11.CenterPointY = 0.8
        C1GaugeCaption11.FontSize = 12
        C1GaugeCaption11.Text = "RPM"
        C1GaugeCaption12.CenterPointY = 0.3
        C1GaugeCaption12.FontSize = 12
        C1GaugeCaption12.Text = "RPM"
        Me.C1RadialGauge2.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeCaption11, C1GaugeCaption12})
        Me.C1RadialGauge2.Maximum = 9000
        Me.C1RadialGauge2.Name = "C1RadialGauge2"
        Me.C1RadialGauge2.Pointer.Filling.Color = System.Drawing.Color.Red
        Me.C1RadialGauge2.Pointer.Length = 110
        Me.C1RadialGauge2.Pointer.Shape = C1.Win.C1Gauge.C1GaugePointerShape.TriangleDown
        Me.C1RadialGauge2.PointerOriginY = 0.55
        Me.C1RadialGauge2.Radius = 0.53
        Me.C1RadialGauge2.Viewport.AspectPinY = 0.5
        Me.C1RadialGauge2.Viewport.AspectRatio = 1.15
        Me.C1RadialGauge2.ViewTag = CType(722328536372422518, Long)
        '
        'C1Gauge3
        '
        Me.C1Gauge3.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1RadialGauge3})
        Me.C1Gauge3.Location = New System.Drawing.Point(156, 1)
        Me.C1Gauge3.Name = "C1Gauge3"
        Me.C1Gauge3.Size = New System.Drawing.Size(150, 150)
        Me.C1Gauge3.TabIndex = 2
        Me.C1Gauge3.ViewTag = CType(646246226638722552, Long)
        '
        'C1RadialGauge3
        '
        Me.C1RadialGauge3.Cap.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange13.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeRange13.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeRange13.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange13.Location = 95
        C1GaugeRange13.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(2, -1, System.Drawing.Color.Red, 1, CType(647201185935104520, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(1, -1, System.Drawing.Color.Black, 1, CType(647482660996815176, Long))})
        C1GaugeRange13.ViewTag = CType(722891488581389362, Long)
        C1GaugeRange13.Width = 5
        C1GaugeMarks13.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeMarks13.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks13.Interval = 0.5
        C1GaugeMarks13.Length = 11
        C1GaugeMarks13.Location = 100
        C1GaugeMarks13.ViewTag = CType(723172963914405645, Long)
        C1GaugeMarks13.Width = 1
        C1GaugeMarks14.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeMarks14.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks14.Interval = 0.1
        C1GaugeMarks14.Length = 8
        C1GaugeMarks14.Location = 100
        C1GaugeMarks14.ViewTag = CType(723735915970407194, Long)
        C1GaugeMarks14.Width = 1
        C1GaugeLabels12.FontSize = 14
        C1GaugeLabels12.Interval = 0.5
        C1GaugeLabels12.Location = 78
        C1GaugeLabels12.ViewTag = CType(723454439467203904, Long)
        Me.C1RadialGauge3.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange13, C1GaugeMarks13, C1GaugeMarks14, C1GaugeLabels12})
        C1GaugeCaption13.CenterPointY = 0.8
        C1GaugeCaption13.FontSize = 12
        C1GaugeCaption13.Text = "MAP"
        C1GaugeCaption14.CenterPointY = 0.3
        C1GaugeCaption14.FontSize = 12
        C1GaugeCaption14.Text = "bar"
        Me.C1RadialGauge3.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeCaption13, C1GaugeCaption14})
        Me.C1RadialGauge3.Maximum = 3
        Me.C1RadialGauge3.Minimum = -1
        Me.C1RadialGauge3.Name = "C1RadialGauge3"
        Me.C1RadialGauge3.Pointer.Filling.Color = System.Drawing.Color.Red
        Me.C1RadialGauge3.Pointer.Length = 110
        Me.C1RadialGauge3.Pointer.Shape = C1.Win.C1Gauge.C1GaugePointerShape.TriangleDown
        Me.C1RadialGauge3.PointerOriginY = 0.55
        Me.C1RadialGauge3.Radius = 0.53
        Me.C1RadialGauge3.Viewport.AspectPinY = 0.5
        Me.C1RadialGauge3.Viewport.AspectRatio = 1.15
        Me.C1RadialGauge3.ViewTag = CType(722328536372422518, Long)
        '
        'C1Gauge1
        '
        Me.C1Gauge1.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1RadialGauge1})
        Me.C1Gauge1.Location = New System.Drawing.Point(450, 1)
        Me.C1Gauge1.Name = "C1Gauge1"
        Me.C1Gauge1.Size = New System.Drawing.Size(170, 150)
        Me.C1Gauge1.TabIndex = 3
        Me.C1Gauge1.ViewTag = CType(652157201468083828, Long)
        '
        'C1RadialGauge1
        '
        Me.C1RadialGauge1.Cap.Filling.Color = System.Drawing.Color.Black
        Me.C1RadialGauge1.Cap.Radius = 5
        C1GaugeRange14.Location = 85
        C1GaugeRange14.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.Segment
        C1GaugeRange14.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(10, -1, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer)), 1, CType(729365455541343868, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(11.5, -1, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer)), 1, CType(729646930536596378, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(12.5, -1, System.Drawing.Color.Lime, 1, CType(653283130240551452, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(13.5, -1, System.Drawing.Color.Yellow, 1, CType(654409030154425326, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(13.6, -1, System.Drawing.Color.Yellow, 1, CType(654690505132698482, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(15, -1, System.Drawing.Color.Yellow, 1, CType(729928405516277331, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(16, -1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), 1, CType(654971980526284138, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(17.1, -1, System.Drawing.Color.Red, 1, CType(730209880496578346, Long))})
        C1GaugeRange14.ViewTag = CType(729083980143001053, Long)
        C1GaugeMarks15.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeMarks15.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks15.Interval = 5
        C1GaugeMarks15.Length = 12
        C1GaugeMarks15.ViewTag = CType(730491356651496811, Long)
        C1GaugeMarks15.Width = 1
        C1GaugeLabels13.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureBottomOrLeft
        C1GaugeLabels13.Interval = 1
        C1GaugeLabels13.Location = 92
        C1GaugeLabels13.ViewTag = CType(730772837972801863, Long)
        Me.C1RadialGauge1.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange14, C1GaugeMarks15, C1GaugeLabels13})
        C1GaugeCaption15.CenterPointY = 0.3
        C1GaugeCaption15.FontSize = 14
        C1GaugeCaption15.Text = "AFR"
        Me.C1RadialGauge1.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeCaption15})
        Me.C1RadialGauge1.IsReversed = True
        Me.C1RadialGauge1.Maximum = 20
        Me.C1RadialGauge1.Minimum = 10
        Me.C1RadialGauge1.Name = "C1RadialGauge1"
        Me.C1RadialGauge1.Pointer.Filling.Color = System.Drawing.Color.LightGray
        Me.C1RadialGauge1.Pointer.Offset = 0
        Me.C1RadialGauge1.Pointer.Width = 3
        Me.C1RadialGauge1.PointerOriginY = 0.88
        Me.C1RadialGauge1.Radius = 0.8
        Me.C1RadialGauge1.StartAngle = -90
        Me.C1RadialGauge1.SweepAngle = 180
        Me.C1RadialGauge1.Viewport.AspectPinX = 0.5
        Me.C1RadialGauge1.Viewport.AspectPinY = 0.5
        Me.C1RadialGauge1.Viewport.AspectRatio = 1.7
        Me.C1RadialGauge1.ViewTag = CType(728521030072368021, Long)
        '
        'C1Gauge4
        '
        Me.C1Gauge4.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1LinearGauge1})
        Me.C1Gauge4.Location = New System.Drawing.Point(163, 228)
        Me.C1Gauge4.Name = "C1Gauge4"
        Me.C1Gauge4.Size = New System.Drawing.Size(81, 164)
        Me.C1Gauge4.TabIndex = 4
        Me.C1Gauge4.ViewTag = CType(640335272410142526, Long)
        Me.C1Gauge4.Visible = False
        '
        'C1LinearGauge1
        '
        Me.C1LinearGauge1.AxisLength = 0.78
        Me.C1LinearGauge1.AxisStart = 0.11
        Me.C1LinearGauge1.CommonGradients.AddRange(New C1.Win.C1Gauge.CommonGradient() {CommonGradient11})
        Me.C1LinearGauge1.CommonShapes.AddRange(New C1.Win.C1Gauge.CommonShape() {CommonShape11})
        C1GaugeRange15.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeRange15.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.solidBrush
        C1GaugeRange15.Filling.Color = System.Drawing.Color.White
        C1GaugeRange15.Filling.Color2 = System.Drawing.Color.White
        C1GaugeRange15.Filling.HatchStyle = C1.Win.C1Gauge.C1GaugeHatchStyle.LargeCheckerBoard
        C1GaugeRange15.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.TopLeftToBottomRight
        C1GaugeRange15.Location = 50
        C1GaugeRange15.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(System.Double.NaN, -1, System.Drawing.Color.OrangeRed, 1, CType(770179359858578080, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(System.Double.NaN, -1, System.Drawing.Color.White, 1, CType(770742309811999392, Long))})
        C1GaugeRange15.ViewTag = CType(769616409905156768, Long)
        C1GaugeRange15.Width = 30
        C1GaugeMarks16.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeMarks16.Filling.Color = System.Drawing.Color.White
        C1GaugeMarks16.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.LeftToRight
        C1GaugeMarks16.Interval = 20
        C1GaugeMarks16.Length = 30
        C1GaugeMarks16.Location = 50
        C1GaugeMarks16.ViewTag = CType(771305259765420704, Long)
        C1GaugeMarks16.Width = 2
        C1GaugeLabels14.Color = System.Drawing.Color.White
        C1GaugeLabels14.FontSize = 8
        C1GaugeLabels14.Interval = 20
        C1GaugeLabels14.Location = 75
        C1GaugeLabels14.Shadow.Color = System.Drawing.Color.White
        C1GaugeLabels14.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.None
        C1GaugeLabels14.ViewTag = CType(771868209718842016, Long)
        C1GaugeRange16.Filling.Color = System.Drawing.Color.Transparent
        C1GaugeRange16.Filling.Color2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        C1GaugeRange16.Filling.HatchStyle = C1.Win.C1Gauge.C1GaugeHatchStyle.SmallCheckerBoard
        C1GaugeRange16.Location = 30
        C1GaugeRange16.ScaleFrom = 95
        C1GaugeRange16.ScaleTo = 150
        C1GaugeRange16.To = 150
        C1GaugeRange16.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.LinearTrueColor
        C1GaugeRange16.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(-30, -1, System.Drawing.Color.Blue, 1, CType(649623950860344174, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(0, -1, System.Drawing.Color.Lime, 1, CType(649905425998617330, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(50, -1, System.Drawing.Color.Yellow, 1, CType(650186900979702986, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(80, -1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), 1, CType(650468375960476142, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(100, -1, System.Drawing.Color.Red, 1, CType(650749851211405548, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(System.Double.NaN, -1, System.Drawing.Color.Empty, 1, CType(651031326191709954, Long))})
        C1GaugeRange16.ViewTag = CType(649342475000508518, Long)
        C1GaugeMarks17.Interval = 5
        C1GaugeMarks17.Length = 1
        C1GaugeMarks17.Location = 50
        C1GaugeMarks17.ViewTag = CType(655081189380971638, Long)
        C1GaugeMarks17.Width = 1
        Me.C1LinearGauge1.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange15, C1GaugeMarks16, C1GaugeLabels14, C1GaugeRange16, C1GaugeMarks17})
        C1GaugeRectangle11.Border.Color = System.Drawing.Color.White
        C1GaugeRectangle11.Border.Thickness = 1
        C1GaugeRectangle11.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.linearGradientBrush
        C1GaugeRectangle11.Filling.Color = System.Drawing.Color.Black
        C1GaugeRectangle11.Filling.Color2 = System.Drawing.Color.Black
        C1GaugeRectangle11.Filling.HatchStyle = C1.Win.C1Gauge.C1GaugeHatchStyle.ZigZag
        C1GaugeRectangle11.Filling.SwapColors = True
        C1GaugeRectangle11.Gradient.Falloff = C1.Win.C1Gauge.C1GaugeGradientFalloff.Gaussian
        Me.C1LinearGauge1.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeRectangle11})
        Me.C1LinearGauge1.IsReversed = True
        Me.C1LinearGauge1.Maximum = 150
        Me.C1LinearGauge1.Minimum = -30
        Me.C1LinearGauge1.Name = "C1LinearGauge1"
        Me.C1LinearGauge1.Orientation = C1.Win.C1Gauge.C1GaugeOrientation.Vertical
        Me.C1LinearGauge1.Pointer.Border.Color = System.Drawing.Color.White
        Me.C1LinearGauge1.Pointer.Border.Thickness = 1
        Me.C1LinearGauge1.Pointer.CustomShape.EndAngle = 60
        Me.C1LinearGauge1.Pointer.CustomShape.EndRadius = 0.5
        Me.C1LinearGauge1.Pointer.CustomShape.StartRadius = 1
        Me.C1LinearGauge1.Pointer.Filling.Color = System.Drawing.Color.Red
        Me.C1LinearGauge1.Pointer.Filling.Color2 = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.C1LinearGauge1.Pointer.Filling.HatchStyle = C1.Win.C1Gauge.C1GaugeHatchStyle.LargeCheckerBoard
        Me.C1LinearGauge1.Pointer.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.TopLeftToBottomRight
        Me.C1LinearGauge1.Pointer.Length = 60
        Me.C1LinearGauge1.Pointer.Offset = 5
        Me.C1LinearGauge1.Pointer.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.C1LinearGauge1.Pointer.Shadow.Opacity = 0.4
        Me.C1LinearGauge1.Pointer.Shadow.Visible = True
        Me.C1LinearGauge1.Pointer.Shape = C1.Win.C1Gauge.C1GaugePointerShape.Custom
        Me.C1LinearGauge1.Pointer.Value = 43
        Me.C1LinearGauge1.Viewport.AspectRatio = 0.45
        Me.C1LinearGauge1.ViewTag = CType(769053459951735456, Long)
        '
        'C1Gauge5
        '
        Me.C1Gauge5.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1LinearGauge2})
        Me.C1Gauge5.Location = New System.Drawing.Point(250, 219)
        Me.C1Gauge5.Name = "C1Gauge5"
        Me.C1Gauge5.Size = New System.Drawing.Size(56, 104)
        Me.C1Gauge5.TabIndex = 5
        Me.C1Gauge5.ViewTag = CType(640335272410142526, Long)
        Me.C1Gauge5.Visible = False
        '
        'C1LinearGauge2
        '
        Me.C1LinearGauge2.AxisLength = 0.78
        Me.C1LinearGauge2.AxisStart = 0.11
        C1GaugeRange17.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeRange17.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.linearGradientBrush
        C1GaugeRange17.Filling.Color = System.Drawing.Color.SkyBlue
        C1GaugeRange17.Filling.Color2 = System.Drawing.Color.White
        C1GaugeRange17.Filling.HatchStyle = C1.Win.C1Gauge.C1GaugeHatchStyle.LargeCheckerBoard
        C1GaugeRange17.Filling.SwapColors = True
        C1GaugeRange17.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.TopLeftToBottomRight
        C1GaugeRange17.Location = 50
        C1GaugeRange17.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.LinearTrueColor
        C1GaugeRange17.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(-30, -1, System.Drawing.Color.Blue, 1, CType(770179359858578080, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(0, -1, System.Drawing.Color.Lime, 1, CType(770742309811999392, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(40, -1, System.Drawing.Color.Red, 1, CType(651594276811225016, Long))})
        C1GaugeRange17.ViewTag = CType(769616409905156768, Long)
        C1GaugeRange17.Width = 30
        C1GaugeMarks18.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeMarks18.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks18.Interval = 10
        C1GaugeMarks18.Length = 30
        C1GaugeMarks18.Location = 50
        C1GaugeMarks18.ViewTag = CType(771305259765420704, Long)
        C1GaugeMarks18.Width = 2
        C1GaugeLabels15.Color = System.Drawing.Color.Black
        C1GaugeLabels15.FontSize = 8
        C1GaugeLabels15.Interval = 10
        C1GaugeLabels15.Location = 75
        C1GaugeLabels15.ViewTag = CType(771868209718842016, Long)
        C1GaugeRange18.Location = 30
        C1GaugeRange18.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(-30, -1, System.Drawing.Color.Blue, 1, CType(652157227199333828, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(0, -1, System.Drawing.Color.Lime, 1, CType(652438702181981984, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(40, -1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer)), 1, CType(652720177162755140, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(80, -1, System.Drawing.Color.Red, 1, CType(653001652390715796, Long))})
        C1GaugeRange18.ViewTag = CType(651875752047779422, Long)
        Me.C1LinearGauge2.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange17, C1GaugeMarks18, C1GaugeLabels15, C1GaugeRange18})
        C1GaugeRectangle12.Border.Color = System.Drawing.Color.DarkGray
        C1GaugeRectangle12.Border.Thickness = 3
        C1GaugeRectangle12.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.linearGradientBrush
        C1GaugeRectangle12.Filling.Color = System.Drawing.Color.White
        C1GaugeRectangle12.Filling.SwapColors = True
        C1GaugeRectangle12.Gradient.Falloff = C1.Win.C1Gauge.C1GaugeGradientFalloff.Gaussian
        C1GaugeRectangle12.Height = -1.2
        Me.C1LinearGauge2.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeRectangle12})
        Me.C1LinearGauge2.IsReversed = True
        Me.C1LinearGauge2.Minimum = -30
        Me.C1LinearGauge2.Name = "C1LinearGauge2"
        Me.C1LinearGauge2.Orientation = C1.Win.C1Gauge.C1GaugeOrientation.Vertical
        Me.C1LinearGauge2.Pointer.Border.Color = System.Drawing.Color.Red
        Me.C1LinearGauge2.Pointer.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        Me.C1LinearGauge2.Pointer.CustomShape.EndAngle = 60
        Me.C1LinearGauge2.Pointer.CustomShape.EndWidth = 10
        Me.C1LinearGauge2.Pointer.CustomShape.StartWidth = 10
        Me.C1LinearGauge2.Pointer.Filling.Color = System.Drawing.Color.DodgerBlue
        Me.C1LinearGauge2.Pointer.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.TopLeftToBottomRight
        Me.C1LinearGauge2.Pointer.Length = 45
        Me.C1LinearGauge2.Pointer.Offset = 7
        Me.C1LinearGauge2.Pointer.Shadow.Visible = True
        Me.C1LinearGauge2.Pointer.Shape = C1.Win.C1Gauge.C1GaugePointerShape.Custom
        Me.C1LinearGauge2.Pointer.Value = 43
        Me.C1LinearGauge2.Viewport.AspectRatio = 0.45
        Me.C1LinearGauge2.ViewTag = CType(769053459951735456, Long)
        '
        'C1Gauge6
        '
        Me.C1Gauge6.FramesPerSecond = 100
        Me.C1Gauge6.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1RadialGauge4})
        Me.C1Gauge6.Location = New System.Drawing.Point(303, 1)
        Me.C1Gauge6.Name = "C1Gauge6"
        Me.C1Gauge6.Size = New System.Drawing.Size(150, 150)
        Me.C1Gauge6.TabIndex = 6
        Me.C1Gauge6.ViewTag = CType(644275901692060460, Long)
        '
        'C1RadialGauge4
        '
        Me.C1RadialGauge4.Cap.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange19.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeRange19.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeRange19.Filling.Color = System.Drawing.Color.Black
        C1GaugeRange19.Location = 100
        C1GaugeRange19.ViewTag = CType(722891488581389362, Long)
        C1GaugeRange19.Width = 1
        C1GaugeMarks19.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeMarks19.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks19.Interval = 1
        C1GaugeMarks19.Length = 11
        C1GaugeMarks19.Location = 100
        C1GaugeMarks19.ViewTag = CType(723172963914405645, Long)
        C1GaugeMarks19.Width = 1
        C1GaugeMarks20.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeMarks20.Filling.Color = System.Drawing.Color.Black
        C1GaugeMarks20.Interval = 0.1
        C1GaugeMarks20.Length = 8
        C1GaugeMarks20.Location = 100
        C1GaugeMarks20.ViewTag = CType(723735915970407194, Long)
        C1GaugeMarks20.Width = 1
        C1GaugeLabels16.FontSize = 14
        C1GaugeLabels16.Interval = 0.5
        C1GaugeLabels16.Location = 78
        C1GaugeLabels16.ViewTag = CType(723454439467203904, Long)
        C1GaugeRange20.Alignment = C1.Win.C1Gauge.C1GaugeAlignment.FeatureCenter
        C1GaugeRange20.Location = 0
        C1GaugeRange20.ValueColorFalloff = C1.Win.C1Gauge.C1GaugeValueColorFalloff.Segment
        C1GaugeRange20.ValueColors.AddRange(New C1.Win.C1Gauge.C1GaugeValueColor() {New C1.Win.C1Gauge.C1GaugeValueColor(7500, -1, System.Drawing.Color.Empty, 1, CType(657223783036375636, Long)), New C1.Win.C1Gauge.C1GaugeValueColor(9000, -1, System.Drawing.Color.Red, 1, CType(656942307967321230, Long))})
        C1GaugeRange20.ViewTag = CType(655816407303291106, Long)
        C1GaugeRange20.Width = 0
        Me.C1RadialGauge4.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange19, C1GaugeMarks19, C1GaugeMarks20, C1GaugeLabels16, C1GaugeRange20})
        C1GaugeCaption16.CenterPointY = 0.8
        C1GaugeCaption16.FontSize = 12
        C1GaugeCaption16.Text = "Throttle"
        C1GaugeCaption17.CenterPointY = 0.3
        C1GaugeCaption17.FontSize = 12
        C1GaugeCaption17.Text = "Voltage"
        Me.C1RadialGauge4.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeCaption16, C1GaugeCaption17})
        Me.C1RadialGauge4.Maximum = 5
        Me.C1RadialGauge4.Name = "C1RadialGauge4"
        Me.C1RadialGauge4.Pointer.Filling.Color = System.Drawing.Color.Red
        Me.C1RadialGauge4.Pointer.Length = 110
        Me.C1RadialGauge4.Pointer.Shape = C1.Win.C1Gauge.C1GaugePointerShape.TriangleDown
        Me.C1RadialGauge4.PointerOriginY = 0.55
        Me.C1RadialGauge4.Radius = 0.53
        Me.C1RadialGauge4.Viewport.AspectPinY = 0.5
        Me.C1RadialGauge4.Viewport.AspectRatio = 1.15
        Me.C1RadialGauge4.ViewTag = CType(722328536372422518, Long)
        '
        'txtRpm
        '
        Me.txtRpm.BackColor = System.Drawing.Color.Black
        Me.txtRpm.CausesValidation = False
        Me.txtRpm.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRpm.ForeColor = System.Drawing.Color.Silver
        Me.txtRpm.Location = New System.Drawing.Point(37, 129)
        Me.txtRpm.Name = "txtRpm"
        Me.txtRpm.ReadOnly = True
        Me.txtRpm.Size = New System.Drawing.Size(81, 22)
        Me.txtRpm.TabIndex = 8
        Me.txtRpm.Text = "0"
        Me.txtRpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMap
        '
        Me.txtMap.BackColor = System.Drawing.Color.Black
        Me.txtMap.CausesValidation = False
        Me.txtMap.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMap.ForeColor = System.Drawing.Color.Silver
        Me.txtMap.Location = New System.Drawing.Point(192, 129)
        Me.txtMap.Name = "txtMap"
        Me.txtMap.ReadOnly = True
        Me.txtMap.Size = New System.Drawing.Size(81, 22)
        Me.txtMap.TabIndex = 9
        Me.txtMap.Text = "0"
        Me.txtMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTps
        '
        Me.txtTps.BackColor = System.Drawing.Color.Black
        Me.txtTps.CausesValidation = False
        Me.txtTps.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTps.ForeColor = System.Drawing.Color.Silver
        Me.txtTps.Location = New System.Drawing.Point(337, 129)
        Me.txtTps.Name = "txtTps"
        Me.txtTps.ReadOnly = True
        Me.txtTps.Size = New System.Drawing.Size(81, 22)
        Me.txtTps.TabIndex = 10
        Me.txtTps.Text = "0"
        Me.txtTps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWB1
        '
        Me.txtWB1.BackColor = System.Drawing.Color.Black
        Me.txtWB1.CausesValidation = False
        Me.txtWB1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWB1.ForeColor = System.Drawing.Color.Silver
        Me.txtWB1.Location = New System.Drawing.Point(479, 129)
        Me.txtWB1.Name = "txtWB1"
        Me.txtWB1.ReadOnly = True
        Me.txtWB1.Size = New System.Drawing.Size(81, 22)
        Me.txtWB1.TabIndex = 11
        Me.txtWB1.Text = "0"
        Me.txtWB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtECT
        '
        Me.txtECT.BackColor = System.Drawing.Color.Black
        Me.txtECT.CausesValidation = False
        Me.txtECT.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtECT.ForeColor = System.Drawing.Color.Silver
        Me.txtECT.Location = New System.Drawing.Point(10, 157)
        Me.txtECT.Name = "txtECT"
        Me.txtECT.ReadOnly = True
        Me.txtECT.Size = New System.Drawing.Size(145, 22)
        Me.txtECT.TabIndex = 12
        Me.txtECT.Text = "Engine temp : 0"
        Me.txtECT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtACT
        '
        Me.txtACT.BackColor = System.Drawing.Color.Black
        Me.txtACT.CausesValidation = False
        Me.txtACT.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtACT.ForeColor = System.Drawing.Color.Silver
        Me.txtACT.Location = New System.Drawing.Point(161, 157)
        Me.txtACT.Name = "txtACT"
        Me.txtACT.ReadOnly = True
        Me.txtACT.Size = New System.Drawing.Size(145, 22)
        Me.txtACT.TabIndex = 13
        Me.txtACT.Text = "Intake air temp : 0"
        Me.txtACT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmMittarit
        '
        Me.C1SizerLight1.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(806, 234)
        Me.Controls.Add(Me.txtACT)
        Me.Controls.Add(Me.txtECT)
        Me.Controls.Add(Me.txtWB1)
        Me.Controls.Add(Me.txtTps)
        Me.Controls.Add(Me.txtMap)
        Me.Controls.Add(Me.txtRpm)
        Me.Controls.Add(Me.C1Gauge6)
        Me.Controls.Add(Me.C1Gauge5)
        Me.Controls.Add(Me.C1Gauge4)
        Me.Controls.Add(Me.C1Gauge1)
        Me.Controls.Add(Me.C1Gauge3)
        Me.Controls.Add(Me.C1Gauge2)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Name = "frmMittarit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "DASH"
        CType(Me.C1SizerLight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Gauge2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Gauge3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Gauge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Gauge4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Gauge5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Gauge6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1SizerLight1 As C1.Win.C1Sizer.C1SizerLight
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1Gauge2 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1RadialGauge2 As C1.Win.C1Gauge.C1RadialGauge
    Friend WithEvents C1Gauge3 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1RadialGauge3 As C1.Win.C1Gauge.C1RadialGauge
    Friend WithEvents C1Gauge1 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1RadialGauge1 As C1.Win.C1Gauge.C1RadialGauge
    Friend WithEvents C1Gauge4 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1LinearGauge1 As C1.Win.C1Gauge.C1LinearGauge
    Friend WithEvents C1Gauge5 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1LinearGauge2 As C1.Win.C1Gauge.C1LinearGauge
    Friend WithEvents C1Gauge6 As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1RadialGauge4 As C1.Win.C1Gauge.C1RadialGauge
    Friend WithEvents txtRpm As System.Windows.Forms.TextBox
    Friend WithEvents txtMap As System.Windows.Forms.TextBox
    Friend WithEvents txtTps As System.Windows.Forms.TextBox
    Friend WithEvents txtWB1 As System.Windows.Forms.TextBox
    Friend WithEvents txtECT As System.Windows.Forms.TextBox
    Friend WithEvents txtACT As System.Windows.Forms.TextBox
End Class
