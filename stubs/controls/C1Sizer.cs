// Stand-in for ComponentOne's C1.Win.C1Sizer.C1SizerLight: keeps a form's controls scaled with the form.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Sizer
{
	public class C1SizerLight : Component, ISupportInitialize
	{
		public C1SizerLight(IContainer container)
		{
			if (container != null) container.Add(this);
		}

		public void BeginInit() { }
		public void EndInit() { }

		/// <summary>From now on, the form's controls keep their place and size in proportion to the form.</summary>
		public void SetAutoResize(Control form, bool value)
		{
			if (!value) return;
			Size start = form.ClientSize;
			Dictionary<Control, Rectangle> bounds = new Dictionary<Control, Rectangle>();
			foreach (Control c in form.Controls) bounds[c] = c.Bounds;
			form.Resize += delegate
			{
				if (start.Width == 0 || start.Height == 0 || form.ClientSize.Width == 0 || form.ClientSize.Height == 0) return;
				float fx = (float)form.ClientSize.Width / start.Width, fy = (float)form.ClientSize.Height / start.Height;
				foreach (KeyValuePair<Control, Rectangle> b in bounds)
				{
					if (b.Key.Dock != DockStyle.None) continue;
					b.Key.Bounds = new Rectangle((int)(b.Value.X * fx), (int)(b.Value.Y * fy), (int)(b.Value.Width * fx), (int)(b.Value.Height * fy));
				}
			};
		}
	}
}
