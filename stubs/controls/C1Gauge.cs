// Stand-in for ComponentOne's C1.Win.C1Gauge, written from the designer code of frmMittarit and frmSetup.
// A radial gauge draws its captions and a needle, a linear gauge a bar, at Value between Minimum and
// Maximum. Decorations are kept as the designers set them; only ranges are drawn as coloured bands.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace C1.Win.C1Gauge
{
	/// <summary>
	/// Keeps the settings the designers assign and paints a reduced picture of them: OnPaint passes
	/// the whole client rectangle to each gauge in Gauges, in list order. Owner is set here only in
	/// Gauges.AddRange, which then invalidates the control; after that each Value change repaints,
	/// while a gauge added with plain Add keeps a null Owner. Fraction clamps a value into 0..1 of
	/// Minimum..Maximum, flips it when IsReversed, and gives 0 for NaN or when Maximum equals
	/// Minimum. The radial gauge turns it into StartAngle + SweepAngle * fraction, clockwise from
	/// the top, minus 90 since GDI+ angles start at three o'clock: with the defaults -135 and 270
	/// on 0..100, a Value of 50 gives 0 degrees and the needle points straight up. The linear gauge
	/// fills a bar from its left or bottom over 80% of the length; marks, labels and rectangles are
	/// not drawn, and the radial gauge skips a range whose From or To is still NaN.
	/// </summary>
	public enum C1GaugeAlignment { In, Out, Center, FeatureCenter, FeatureBottomOrLeft }
	public enum C1GaugeBorderStyle { None, Solid }
	public enum C1GaugeBrushType { None, solidBrush, linearGradientBrush, Gradient }
	public enum C1GaugeGradientDirection { LeftToRight, TopLeftToBottomRight }
	public enum C1GaugeGradientFalloff { None, Gaussian }
	public enum C1GaugeHatchStyle { None, LargeCheckerBoard, SmallCheckerBoard, ZigZag }
	public enum C1GaugeOrientation { Horizontal, Vertical }
	public enum C1GaugePointerShape { Rectangle, Triangle, TriangleDown, Custom }
	public enum C1GaugeValueColorFalloff { None, Overall, Segment, LinearTrueColor }

	public class C1GaugeBorder { public Color Color { get; set; } public double Thickness { get; set; } public C1GaugeBorderStyle LineStyle { get; set; } }
	public class C1GaugeFilling { public C1GaugeBrushType BrushType { get; set; } public Color Color { get; set; } public Color Color2 { get; set; } public C1GaugeHatchStyle HatchStyle { get; set; } public bool SwapColors { get; set; } }
	public class C1GaugeGradient { public C1GaugeGradientDirection Direction { get; set; } public C1GaugeGradientFalloff Falloff { get; set; } }
	public class C1GaugeShadow { public Color Color { get; set; } public double Opacity { get; set; } public bool Visible { get; set; } }
	public class C1GaugeViewport { public double AspectPinX { get; set; } public double AspectPinY { get; set; } public double AspectRatio { get; set; } }
	public class C1GaugeCustomShape { public double EndAngle { get; set; } public double EndRadius { get; set; } public double StartRadius { get; set; } public double EndWidth { get; set; } public double StartWidth { get; set; } }

	public class C1GaugeCap
	{
		public C1GaugeCap() { Filling = new C1GaugeFilling(); }
		public C1GaugeFilling Filling { get; private set; }
		public double Radius { get; set; }
	}

	public class C1GaugePointer
	{
		public C1GaugePointer()
		{
			Border = new C1GaugeBorder(); CustomShape = new C1GaugeCustomShape(); Filling = new C1GaugeFilling { Color = Color.Red };
			Gradient = new C1GaugeGradient(); Shadow = new C1GaugeShadow(); Length = 80; Width = 4;
		}
		public C1GaugeBorder Border { get; private set; }
		public C1GaugeCustomShape CustomShape { get; private set; }
		public C1GaugeFilling Filling { get; private set; }
		public C1GaugeGradient Gradient { get; private set; }
		public C1GaugeShadow Shadow { get; private set; }
		public double Length { get; set; }
		public double Offset { get; set; }
		public double Width { get; set; }
		public double Value { get; set; }
		public C1GaugePointerShape Shape { get; set; }
	}

	public class C1GaugeValueColor
	{
		public C1GaugeValueColor(double value, int valueIndex, Color color, double opacity, long viewTag)
		{
			Value = value; Color = color;
		}
		public double Value { get; private set; }
		public Color Color { get; private set; }
	}

	public class C1GaugeValueColors : List<C1GaugeValueColor> { }

	public class C1GaugeDecorator : Component
	{
		public long ViewTag { get; set; }
		public double Location { get; set; }
		public C1GaugeAlignment Alignment { get; set; }
	}

	public class C1GaugeRange : C1GaugeDecorator
	{
		public C1GaugeRange()
		{
			Border = new C1GaugeBorder(); Filling = new C1GaugeFilling(); Gradient = new C1GaugeGradient(); ValueColors = new C1GaugeValueColors();
			From = double.NaN; To = double.NaN; Width = 5;
		}
		public C1GaugeBorder Border { get; private set; }
		public C1GaugeFilling Filling { get; private set; }
		public C1GaugeGradient Gradient { get; private set; }
		public C1GaugeValueColors ValueColors { get; private set; }
		public double From { get; set; }
		public double To { get; set; }
		public double ScaleFrom { get; set; }
		public double ScaleTo { get; set; }
		public double Width { get; set; }
		public C1GaugeValueColorFalloff ValueColorFalloff { get; set; }
	}

	public class C1GaugeMarks : C1GaugeDecorator
	{
		public C1GaugeMarks() { Border = new C1GaugeBorder(); Filling = new C1GaugeFilling(); Gradient = new C1GaugeGradient(); }
		public C1GaugeBorder Border { get; private set; }
		public C1GaugeFilling Filling { get; private set; }
		public C1GaugeGradient Gradient { get; private set; }
		public double Interval { get; set; }
		public double Length { get; set; }
		public double Width { get; set; }
	}

	public class C1GaugeLabels : C1GaugeDecorator
	{
		public C1GaugeLabels() { Shadow = new C1GaugeShadow(); }
		public Color Color { get; set; }
		public double FontSize { get; set; }
		public double Interval { get; set; }
		public C1GaugeShadow Shadow { get; private set; }
		public C1GaugeValueColorFalloff ValueColorFalloff { get; set; }
	}

	public class C1GaugeDecorators : List<C1GaugeDecorator> { }

	public class C1GaugeBaseShape : Component { }

	public class C1GaugeCaption : C1GaugeBaseShape
	{
		public double CenterPointY { get; set; }
		public double FontSize { get; set; }
		public string Text { get; set; }
	}

	public class C1GaugeRectangle : C1GaugeBaseShape
	{
		public C1GaugeRectangle() { Border = new C1GaugeBorder(); Filling = new C1GaugeFilling(); Gradient = new C1GaugeGradient(); }
		public C1GaugeBorder Border { get; private set; }
		public C1GaugeFilling Filling { get; private set; }
		public C1GaugeGradient Gradient { get; private set; }
		public double Height { get; set; }
	}

	public class C1GaugeBaseShapes : List<C1GaugeBaseShape> { }
	public class CommonShape : Component { }
	public class CommonGradient : Component { }
	public class CommonFilling : Component { }
	public class CommonShapes : List<CommonShape> { }
	public class CommonGradients : List<CommonGradient> { }

	public abstract class C1GaugeBase : Component
	{
		private double value;
		internal C1Gauge Owner;

		protected C1GaugeBase()
		{
			Viewport = new C1GaugeViewport(); Pointer = new C1GaugePointer(); Decorators = new C1GaugeDecorators(); FaceShapes = new C1GaugeBaseShapes();
			Maximum = 100;
		}

		public string Name { get; set; }
		public double Value { get { return value; } set { this.value = value; if (Owner != null) Owner.Invalidate(); } }
		public double Minimum { get; set; }
		public double Maximum { get; set; }
		public bool IsReversed { get; set; }
		public long ViewTag { get; set; }
		public C1GaugeViewport Viewport { get; private set; }
		public C1GaugePointer Pointer { get; private set; }
		public C1GaugeDecorators Decorators { get; private set; }
		public C1GaugeBaseShapes FaceShapes { get; private set; }

		/// <summary>Where Value stands between Minimum and Maximum, 0..1.</summary>
		protected double Fraction(double v)
		{
			if (double.IsNaN(v) || Maximum == Minimum) return 0;
			double f = Math.Max(0, Math.Min(1, (v - Minimum) / (Maximum - Minimum)));
			return IsReversed ? 1 - f : f;
		}

		internal abstract void Draw(Graphics g, RectangleF r);

		protected void DrawCaptions(Graphics g, RectangleF r)
		{
			foreach (C1GaugeBaseShape s in FaceShapes)
			{
				C1GaugeCaption c = s as C1GaugeCaption;
				if (c == null || string.IsNullOrEmpty(c.Text)) continue;
				using (Font f = new Font(FontFamily.GenericSansSerif, (float)Math.Max(6, r.Height * (c.FontSize > 0 ? c.FontSize : 8) / 150)))
				{
					SizeF size = g.MeasureString(c.Text, f);
					g.DrawString(c.Text, f, Brushes.White, r.X + (r.Width - size.Width) / 2, r.Y + (float)(r.Height * (c.CenterPointY > 0 ? c.CenterPointY : 0.5)) - size.Height / 2);
				}
			}
		}
	}

	public class C1RadialGauge : C1GaugeBase
	{
		public C1RadialGauge() { Cap = new C1GaugeCap(); StartAngle = -135; SweepAngle = 270; }
		public C1GaugeCap Cap { get; private set; }
		public double PointerOriginY { get; set; }
		public double Radius { get; set; }
		public double StartAngle { get; set; }
		public double SweepAngle { get; set; }

		internal override void Draw(Graphics g, RectangleF r)
		{
			float size = Math.Min(r.Width, r.Height);
			PointF c = new PointF(r.X + r.Width / 2, r.Y + r.Height / 2);
			float rad = size * 0.45f;
			using (Pen p = new Pen(Color.Gray, 2)) g.DrawEllipse(p, c.X - rad, c.Y - rad, 2 * rad, 2 * rad);
			foreach (C1GaugeDecorator d in Decorators)
			{
				C1GaugeRange range = d as C1GaugeRange;
				if (range == null || double.IsNaN(range.From) || double.IsNaN(range.To)) continue;
				double a0 = StartAngle + SweepAngle * Fraction(range.From), a1 = StartAngle + SweepAngle * Fraction(range.To);
				using (Pen p = new Pen(range.Filling.Color.IsEmpty ? Color.Orange : range.Filling.Color, 4))
					g.DrawArc(p, c.X - rad * 0.9f, c.Y - rad * 0.9f, rad * 1.8f, rad * 1.8f, (float)(a0 - 90), (float)(a1 - a0));
			}
			DrawCaptions(g, r);
			double angle = (StartAngle + SweepAngle * Fraction(Value) - 90) * Math.PI / 180;
			float len = rad * 0.85f;
			using (Pen p = new Pen(Pointer.Filling.Color.IsEmpty ? Color.Red : Pointer.Filling.Color, 3))
				g.DrawLine(p, c, new PointF(c.X + (float)(Math.Cos(angle) * len), c.Y + (float)(Math.Sin(angle) * len)));
			g.FillEllipse(Brushes.DimGray, c.X - 5, c.Y - 5, 10, 10);
		}
	}

	public class C1LinearGauge : C1GaugeBase
	{
		public C1LinearGauge() { CommonGradients = new CommonGradients(); CommonShapes = new CommonShapes(); AxisStart = 0.1; AxisLength = 0.8; }
		public double AxisLength { get; set; }
		public double AxisStart { get; set; }
		public C1GaugeOrientation Orientation { get; set; }
		public CommonGradients CommonGradients { get; private set; }
		public CommonShapes CommonShapes { get; private set; }

		internal override void Draw(Graphics g, RectangleF r)
		{
			double f = Fraction(Value);
			RectangleF bar;
			if (Orientation == C1GaugeOrientation.Vertical)
			{
				float h = r.Height * 0.8f;
				bar = new RectangleF(r.X + r.Width * 0.35f, r.Y + r.Height * 0.1f + h * (float)(1 - f), r.Width * 0.3f, h * (float)f);
				g.DrawRectangle(Pens.Gray, r.X + r.Width * 0.35f, r.Y + r.Height * 0.1f, r.Width * 0.3f, h);
			}
			else
			{
				float w = r.Width * 0.8f;
				bar = new RectangleF(r.X + r.Width * 0.1f, r.Y + r.Height * 0.35f, w * (float)f, r.Height * 0.3f);
				g.DrawRectangle(Pens.Gray, r.X + r.Width * 0.1f, r.Y + r.Height * 0.35f, w, r.Height * 0.3f);
			}
			using (Brush b = new SolidBrush(Pointer.Filling.Color.IsEmpty ? Color.LimeGreen : Pointer.Filling.Color)) g.FillRectangle(b, bar);
			DrawCaptions(g, r);
		}
	}

	public class C1GaugeCollection : List<C1GaugeBase>
	{
		internal C1Gauge Owner;
		public new void AddRange(IEnumerable<C1GaugeBase> items)
		{
			foreach (C1GaugeBase i in items) { i.Owner = Owner; Add(i); }
			Owner.Invalidate();
		}
	}

	public class C1Gauge : Control, ISupportInitialize
	{
		public C1Gauge()
		{
			DoubleBuffered = true;
			Gauges = new C1GaugeCollection { Owner = this };
		}

		public C1GaugeCollection Gauges { get; private set; }
		public long ViewTag { get; set; }
		public double FramesPerSecond { get; set; }
		public void BeginInit() { }
		public void EndInit() { }

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
			foreach (C1GaugeBase g in Gauges) g.Draw(e.Graphics, ClientRectangle);
		}
	}
}
