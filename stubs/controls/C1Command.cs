// Stand-in for ComponentOne's C1.Win.C1Command (menus and commands), written from the calls that
// ALVEMEXARM makes. The menus are plain WinForms MenuStrip / ToolStripMenuItem underneath: each
// C1CommandLink owns one menu item that shows its command, and choosing it raises the command's Click.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
	public enum VisualStyle { Custom, Office2003Luna, Office2010Blue, Office2010Silver }

	[Flags]
	public enum ButtonLookFlags { Default = 0, Text = 1, Image = 2 }

	public class ClickEventArgs : EventArgs
	{
		public ClickEventArgs(C1Command command) { Command = command; }
		public C1Command Command { get; private set; }
	}

	public delegate void ClickEventHandler(object sender, ClickEventArgs e);

	public class C1Command : Component
	{
		internal readonly List<C1CommandLink> links = new List<C1CommandLink>();
		private string text = "";
		private bool visible = true, enabled = true, isChecked;
		private Image image;
		private Shortcut shortcut;

		public event ClickEventHandler Click;

		public string Name { get; set; }
		public Icon Icon { set { if (image == null && value != null) Image = value.ToBitmap(); } }
		public string Text { get { return text; } set { text = value; Update(); } }
		public bool Visible { get { return visible; } set { visible = value; Update(); } }
		public bool Enabled { get { return enabled; } set { enabled = value; Update(); } }
		public bool Checked { get { return isChecked; } set { isChecked = value; Update(); } }
		public Image Image { get { return image; } set { image = value; Update(); } }
		public Shortcut Shortcut { get { return shortcut; } set { shortcut = value; Update(); } }

		internal void Update()
		{
			foreach (C1CommandLink l in links) l.Show();
		}

		public void PerformClick()
		{
			if (Click != null && enabled) Click(this, new ClickEventArgs(this));
		}
	}

	public class C1CommandControl : C1Command
	{
	}

	public class C1CommandMenu : C1Command
	{
		private readonly C1CommandLinks commandLinks;

		public C1CommandMenu()
		{
			commandLinks = new C1CommandLinks(Refill);
		}

		public C1CommandLinks CommandLinks { get { return commandLinks; } }
		/// <summary>
		/// HideNonRecentLinks, AlwaysRecent, the visual styles and the colours are kept but not
		/// read: menus always show every link in the plain ToolStrip look.
		/// </summary>
		public bool HideNonRecentLinks { get; set; }
		public VisualStyle VisualStyle { get; set; }
		public VisualStyle VisualStyleBase { get; set; }
		public Color BackColor { get; set; }
		public Color ForeColor { get; set; }

		private void Refill()
		{
			foreach (C1CommandLink l in links) commandLinks.Fill(l.Item.DropDownItems);
		}
	}

	public class C1ContextMenu : C1CommandMenu
	{
		public bool DropDown { get; set; }
		public Color ForeHiColor { get; set; }
	}

	/// <summary>One place of a command in a menu.</summary>
	public class C1CommandLink : Component
	{
		internal readonly ToolStripMenuItem Item = new ToolStripMenuItem();
		internal C1CommandLinks Owner;
		private C1Command command;
		private string text;
		private int sortOrder;
		private bool delimiter;

		public C1CommandLink()
		{
			Item.Click += delegate { if (command != null && !(command is C1CommandMenu && Item.DropDownItems.Count > 0)) command.PerformClick(); };
		}

		public C1Command Command
		{
			get { return command; }
			set
			{
				if (command != null) command.links.Remove(this);
				command = value;
				if (command != null) command.links.Add(this);
				C1CommandMenu m = command as C1CommandMenu;
				if (m != null) m.CommandLinks.Fill(Item.DropDownItems);
				Show();
			}
		}

		public string Text { get { return text ?? (command == null ? "" : command.Text); } set { text = value; Show(); } }
		public int SortOrder { get { return sortOrder; } set { sortOrder = value; if (Owner != null) Owner.Changed(); } }
		public bool Delimiter { get { return delimiter; } set { delimiter = value; if (Owner != null) Owner.Changed(); } }
		/// <summary>
		/// ButtonLook is not read: an item shows its text and its image together, whatever the
		/// flags say.
		/// </summary>
		public ButtonLookFlags ButtonLook { get; set; }
		public bool AlwaysRecent { get; set; }
		public bool DefaultItem { get; set; }

		internal void Show()
		{
			Item.Text = Text;
			if (command == null) return;
			Item.Available = command.Visible;
			Item.Enabled = command.Enabled;
			Item.Checked = command.Checked;
			Item.Image = command.Image;
			if (command.Shortcut != Shortcut.None) Item.ShortcutKeys = (Keys)command.Shortcut;
		}
	}

	public class C1CommandLinks
	{
		private readonly List<C1CommandLink> list = new List<C1CommandLink>();
		internal readonly Action Changed;

		internal C1CommandLinks(Action changed)
		{
			Changed = changed;
		}

		public int Count { get { return list.Count; } }
		public C1CommandLink this[int index] { get { return list[index]; } }

		public void Add(C1CommandLink link)
		{
			AddRange(new[] { link });
		}

		public void AddRange(C1CommandLink[] links)
		{
			foreach (C1CommandLink l in links)
			{
				l.Owner = this;
				list.Add(l);
			}
			Changed();
		}

		/// <summary>Puts the links' items into a menu in SortOrder, a separator before each delimited one.</summary>
		internal void Fill(ToolStripItemCollection items)
		{
			items.Clear();
			foreach (C1CommandLink l in list.OrderBy(l => l.SortOrder))
			{
				if (l.Delimiter && items.Count > 0) items.Add(new ToolStripSeparator());
				items.Add(l.Item);
			}
		}
	}

	public class C1Commands
	{
		private readonly List<C1Command> list = new List<C1Command>();
		public void Add(C1Command command) { list.Add(command); }
		public int Count { get { return list.Count; } }
	}

	public class C1CommandHolder : Component, ISupportInitialize
	{
		private readonly C1Commands commands = new C1Commands();
		public C1Commands Commands { get { return commands; } }
		public Control Owner { get; set; }
		public void BeginInit() { }
		public void EndInit() { }

		/// <summary>Gives the control the menu as its context menu.</summary>
		public void SetC1Command(Control control, C1Command command)
		{
			C1CommandMenu m = command as C1CommandMenu;
			if (m == null) return;
			ContextMenuStrip strip = new ContextMenuStrip();
			strip.Opening += delegate { m.CommandLinks.Fill(strip.Items); };
			control.ContextMenuStrip = strip;
		}
	}

	public class C1MainMenu : MenuStrip
	{
		private readonly C1CommandLinks commandLinks;

		public C1MainMenu()
		{
			commandLinks = new C1CommandLinks(() => commandLinks.Fill(Items));
		}

		public C1CommandLinks CommandLinks { get { return commandLinks; } }
		public C1CommandHolder CommandHolder { get; set; }
		public Color BackHiColor { get; set; }
		public Color ForeHiColor { get; set; }
		public bool BackImageInImageBar { get; set; }
		public VisualStyle VisualStyle { get; set; }
		public VisualStyle VisualStyleBase { get; set; }
	}
}
