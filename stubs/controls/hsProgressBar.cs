// Stand-in for the hsProgressBar control on frmUpdate: draws Value against Maximum with its label text.
using System.Drawing;
using System.Windows.Forms;

namespace hsProgressBar
{
	/// <summary>
	/// Clamps Value to 0..Maximum before filling, paints the fill red in the Error state and green
	/// otherwise, and can append a whole percentage to the label.
	/// </summary>
	public class hsProgressBar : UserControl
	{
		public enum State { Normal, Paused, Error }

		private int maximum = 100, value;
		private string progressText = "";

		public hsProgressBar()
		{
			DoubleBuffered = true;
			ShowLabel = true;
		}

		public int Maximum { get { return maximum; } set { maximum = value; Invalidate(); } }
		public int Value { get { return value; } set { this.value = value; Invalidate(); } }
		public string ProgressText { get { return progressText; } set { progressText = value ?? ""; Invalidate(); } }
		public bool ShowLabel { get; set; }
		public bool ShowPercentage { get; set; }
		public State ProgressState { get; set; }

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			int shown = maximum <= 0 ? 0 : System.Math.Max(0, System.Math.Min(value, maximum));
			int w = maximum <= 0 ? 0 : ClientSize.Width * shown / maximum;
			e.Graphics.FillRectangle(ProgressState == State.Error ? Brushes.IndianRed : Brushes.LimeGreen, 0, 0, w, ClientSize.Height);
			if (!ShowLabel) return;
			string label = progressText;
			if (ShowPercentage) label = (label + " " + (maximum <= 0 ? 0 : 100 * shown / maximum) + " %").Trim();
			TextRenderer.DrawText(e.Graphics, label, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
		}
	}
}
