// Stand-in for ComponentOne's C1.Win.C1Chart3D surface chart on the map editor: a renderer, so it
// draws nothing beyond its title.
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Chart3D
{
	public class Chart3DArea
	{
		private readonly Control owner;
		private string text = "";
		internal Chart3DArea(Control owner) { this.owner = owner; }
		public string Text { get { return text; } set { text = value ?? ""; owner.Invalidate(); } }
	}

	public class C1Chart3D : Control
	{
		public C1Chart3D() { ChartArea = new Chart3DArea(this); }
		public Chart3DArea ChartArea { get; private set; }

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			TextRenderer.DrawText(e.Graphics, ChartArea.Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.Top);
		}
	}
}
