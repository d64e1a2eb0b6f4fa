// Stand-in for ComponentOne's C1.Win.C1Chart 2D chart, written from the calls that frmTkeruu makes.
// It holds the series of its first chart group and draws them as lines and symbols on its X and Y axes,
// with the X axis value labels as marker lines. PropBag and the Interaction strings are kept, not read.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Chart
{
	public enum Chart2DTypeEnum { XYPlot }
	public enum FitTypeEnum { Line, Spline }
	public enum SymbolShapeEnum { None, Box, Dot }
	public enum AnnotationMethodEnum { Values, ValueLabels }
	public enum LinePatternEnum { Solid, Dot }
	public enum ValueLabelAppearanceEnum { Label, CircleMarker }

	public class Interaction
	{
		public string RotateData { get; set; }
		public string ScaleData { get; set; }
		public string TranslationData { get; set; }
		public string ZoomData { get; set; }
	}

	public class ChartDataArray : List<object>
	{
		public new int Add(object value) { base.Add(value); return Count - 1; }
		internal double At(int i) { try { return Convert.ToDouble(this[i]); } catch (Exception) { return double.NaN; } }
	}

	public class ChartSymbolStyle
	{
		public int Size { get; set; }
		public Color Color { get; set; }
		public int OutlineWidth { get; set; }
		public Color OutlineColor { get; set; }
		/// <summary>
		/// Shape is kept but not read: every symbol is drawn as a filled square whenever Size is
		/// above 0, even for None, which in C1Chart draws no symbol.
		/// </summary>
		public SymbolShapeEnum Shape { get; set; }
	}

	public class ChartLineStyle
	{
		public ChartLineStyle() { Thickness = 1; Color = Color.Black; }
		public Color Color { get; set; }
		public int Thickness { get; set; }
	}

	public class ChartDataSeries
	{
		public ChartDataSeries() { X = new ChartDataArray(); Y = new ChartDataArray(); SymbolStyle = new ChartSymbolStyle(); LineStyle = new ChartLineStyle(); }
		public ChartDataArray X { get; private set; }
		public ChartDataArray Y { get; private set; }
		public ChartSymbolStyle SymbolStyle { get; private set; }
		public ChartLineStyle LineStyle { get; private set; }
		/// <summary>
		/// FitType is kept but not read: points are always joined by straight lines, where C1Chart
		/// draws a smoothed curve for Spline.
		/// </summary>
		public FitTypeEnum FitType { get; set; }
	}

	public class ChartDataSeriesCollection : List<ChartDataSeries>
	{
		private readonly Control chart;
		internal ChartDataSeriesCollection(Control chart) { this.chart = chart; }
		// the loaders clear and add the series anew, so the chart is drawn again once they are done
		public ChartDataSeries AddNewSeries() { ChartDataSeries s = new ChartDataSeries(); Add(s); chart.Invalidate(); return s; }
	}

	public class ChartData
	{
		internal ChartData(Control chart) { SeriesList = new ChartDataSeriesCollection(chart); }
		public ChartDataSeriesCollection SeriesList { get; private set; }
	}

	public class ChartGroup
	{
		private readonly C1Chart chart;
		internal ChartGroup(C1Chart chart) { this.chart = chart; ChartData = new ChartData(chart); }
		public ChartData ChartData { get; private set; }
		public Chart2DTypeEnum ChartType { get; set; }

		/// <summary>Turns a point of the control into data coordinates; false when it is outside the plot.</summary>
		public bool CoordToDataCoord(int x, int y, ref float dataX, ref float dataY)
		{
			Rectangle p = chart.Plot;
			double x0, x1, y0, y1;
			chart.Ranges(out x0, out x1, out y0, out y1);
			dataX = (float)(x0 + (x - p.Left) * (x1 - x0) / Math.Max(1, p.Width));
			dataY = (float)(y0 + (p.Bottom - y) * (y1 - y0) / Math.Max(1, p.Height));
			return p.Contains(x, y);
		}
	}

	public class ChartGroupsCollection
	{
		private readonly ChartGroup[] groups;
		/// <summary>
		/// Two groups are made, but only group 0 is ever ranged or drawn; in C1Chart the second
		/// group is plotted too, against the Y2 axis.
		/// </summary>
		internal ChartGroupsCollection(C1Chart chart) { groups = new[] { new ChartGroup(chart), new ChartGroup(chart) }; }
		public ChartGroup this[int index] { get { return groups[index]; } }
	}

	public class ChartGridStyle { public LinePatternEnum Pattern { get; set; } }

	public class AxisScrollBar
	{
		public AxisScrollBar() { Scale = 1; ScaleMenuItems = new ArrayList(); }
		/// <summary>
		/// Scale is kept but not read, so the axis never scrolls or zooms in this stub.
		/// </summary>
		public double Scale { get; set; }
		public IList ScaleMenuItems { get; private set; }
	}

	public class ValueLabel
	{
		public ValueLabelAppearanceEnum Appearance { get; set; }
		public Color Color { get; set; }
		public bool GridLine { get; set; }
		public int MarkerSize { get; set; }
		public double NumericValue { get; set; }
	}

	public class ValueLabelsCollection : List<ValueLabel>
	{
		public ValueLabel AddNewLabel() { ValueLabel l = new ValueLabel(); Add(l); return l; }
	}

	public class Axis
	{
		private double min = double.NaN, max = double.NaN;
		public Axis() { ScrollBar = new AxisScrollBar(); ValueLabels = new ValueLabelsCollection(); GridMajor = new ChartGridStyle(); }
		// unset or automatic, a bound reads as the one drawn, taken from the data
		internal Func<bool, double> Bound;
		internal double SetMax { get { return max; } }
		internal double SetMin { get { return min; } }
		public double Max { get { return double.IsNaN(max) && Bound != null ? Bound(true) : max; } set { max = value; } }
		public double Min { get { return (AutoMin || double.IsNaN(min)) && Bound != null ? Bound(false) : min; } set { min = value; AutoMin = false; } }
		public bool AutoMin { get; set; }
		/// <summary>
		/// Axis Text is kept but never drawn; C1Chart shows it as the axis title.
		/// </summary>
		public string Text { get; set; }
		public AxisScrollBar ScrollBar { get; private set; }
		public ValueLabelsCollection ValueLabels { get; private set; }
		public AnnotationMethodEnum AnnoMethod { get; set; }
		public ChartGridStyle GridMajor { get; private set; }
		public Color ForeColor { get; set; }
		public bool OnTop { get; set; }
		/// <summary>
		/// UnitMajor and GridMajor are kept but not drawn: this stub shows no ticks or grid lines,
		/// only the range ends as labels.
		/// </summary>
		public double UnitMajor { get; set; }
	}

	public class PlotArea
	{
		public PlotArea() { BackColor = Color.White; }
		public Color BackColor { get; set; }
		public Color BackColor2 { get; set; }
	}

	public class Area
	{
		public Area() { AxisX = new Axis(); AxisY = new Axis(); PlotArea = new PlotArea(); }
		public Axis AxisX { get; private set; }
		public Axis AxisY { get; private set; }
		public PlotArea PlotArea { get; private set; }
		public Size Size { get; set; }
		public void ResetStyle() { PlotArea.BackColor = Color.White; PlotArea.BackColor2 = Color.Empty; }
	}

	public class C1Chart : Control, ISupportInitialize
	{
		public event EventHandler Load;

		public C1Chart()
		{
			DoubleBuffered = true;
			ChartArea = new Area();
			double x0, x1, y0, y1;
			ChartArea.AxisX.Bound = upper => { Ranges(out x0, out x1, out y0, out y1); return upper ? x1 : x0; };
			ChartArea.AxisY.Bound = upper => { Ranges(out x0, out x1, out y0, out y1); return upper ? y1 : y0; };
			ChartGroups = new ChartGroupsCollection(this);
			Interaction = new Interaction();
		}

		public Area ChartArea { get; private set; }
		public ChartGroupsCollection ChartGroups { get; private set; }
		public Interaction Interaction { get; private set; }
		public string PropBag { get; set; }
		public bool AutoScroll { get; set; }
		public BorderStyle BorderStyle { get; set; }
		public void BeginInit() { }
		public void EndInit() { }

		protected override void OnCreateControl()
		{
			base.OnCreateControl();
			// after the form's own Load, which sets up what the chart's Load handler reads
			BeginInvoke(new MethodInvoker(() => { if (Load != null) Load(this, EventArgs.Empty); }));
		}

		internal Rectangle Plot { get { return new Rectangle(40, 8, Math.Max(1, ClientSize.Width - 50), Math.Max(1, ClientSize.Height - 30)); } }

		internal void Ranges(out double x0, out double x1, out double y0, out double y1)
		{
			List<ChartDataSeries> all = ChartGroups[0].ChartData.SeriesList;
			IEnumerable<double> xs = all.SelectMany(s => Enumerable.Range(0, s.X.Count).Select(i => s.X.At(i))).Where(v => !double.IsNaN(v));
			IEnumerable<double> ys = all.SelectMany(s => Enumerable.Range(0, s.Y.Count).Select(i => s.Y.At(i))).Where(v => !double.IsNaN(v));
			x0 = Pick(ChartArea.AxisX.SetMin, ChartArea.AxisX.AutoMin, xs.DefaultIfEmpty(0).Min());
			x1 = double.IsNaN(ChartArea.AxisX.SetMax) ? xs.DefaultIfEmpty(1).Max() : ChartArea.AxisX.SetMax;
			y0 = Pick(ChartArea.AxisY.SetMin, ChartArea.AxisY.AutoMin, ys.DefaultIfEmpty(0).Min());
			y1 = double.IsNaN(ChartArea.AxisY.SetMax) ? ys.DefaultIfEmpty(1).Max() : ChartArea.AxisY.SetMax;
			if (x1 <= x0) x1 = x0 + 1;
			if (y1 <= y0) y1 = y0 + 1;
		}

		private static double Pick(double set, bool auto, double fromData)
		{
			return auto || double.IsNaN(set) ? fromData : set;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			Graphics g = e.Graphics;
			g.Clear(BackColor);
			Rectangle p = Plot;
			using (Brush b = new SolidBrush(ChartArea.PlotArea.BackColor)) g.FillRectangle(b, p);
			g.DrawRectangle(Pens.Gray, p);
			double x0, x1, y0, y1;
			Ranges(out x0, out x1, out y0, out y1);
			Func<double, float> px = v => (float)(p.Left + (v - x0) * p.Width / (x1 - x0));
			Func<double, float> py = v => (float)(p.Bottom - (v - y0) * p.Height / (y1 - y0));
			g.DrawString(x0.ToString("0"), Font, Brushes.Gray, p.Left, p.Bottom + 2);
			g.DrawString(x1.ToString("0"), Font, Brushes.Gray, p.Right - 30, p.Bottom + 2);
			g.DrawString(y1.ToString("0"), Font, Brushes.Gray, 2, p.Top);
			g.DrawString(y0.ToString("0"), Font, Brushes.Gray, 2, p.Bottom - 12);
			g.SetClip(p);
			// Each value label is drawn as a plain vertical line with no text, whatever its
			// Appearance, GridLine or MarkerSize, unlike C1Chart, which draws the label or marker
			// that Appearance names.
			foreach (ValueLabel l in ChartArea.AxisX.ValueLabels)
				using (Pen pen = new Pen(l.Color.IsEmpty ? Color.Black : l.Color)) g.DrawLine(pen, px(l.NumericValue), p.Top, px(l.NumericValue), p.Bottom);
			foreach (ChartDataSeries s in ChartGroups[0].ChartData.SeriesList)
			{
				int n = Math.Min(s.X.Count, s.Y.Count);
				PointF[] pts = Enumerable.Range(0, n).Select(i => new PointF(px(s.X.At(i)), py(s.Y.At(i)))).Where(q => !float.IsNaN(q.X) && !float.IsNaN(q.Y)).ToArray();
				if (pts.Length > 1 && s.LineStyle.Thickness > 0 && s.LineStyle.Color.A > 0)
					using (Pen pen = new Pen(s.LineStyle.Color, s.LineStyle.Thickness)) g.DrawLines(pen, pts);
				if (s.SymbolStyle.Size > 0)
					using (Brush b = new SolidBrush(s.SymbolStyle.Color.IsEmpty ? Color.Black : s.SymbolStyle.Color))
						foreach (PointF q in pts) g.FillRectangle(b, q.X - s.SymbolStyle.Size / 2f, q.Y - s.SymbolStyle.Size / 2f, Math.Max(2, s.SymbolStyle.Size), Math.Max(2, s.SymbolStyle.Size));
			}
			g.ResetClip();
			base.OnPaint(e);
		}
	}
}
