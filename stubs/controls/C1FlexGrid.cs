// Stand-in for ComponentOne's C1.Win.C1FlexGrid grid, written from the calls that ALVEMEXARM makes.
// A DataGridView underneath: flex row 0 is the column header row, rows 1.. are the data rows.
// ColumnInfo is read in its plainest form "columns,fixedColumns"; StyleInfo is kept, not read.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
	public enum BorderStyleEnum { None, FixedSingle, Fixed3D }
}

namespace C1.Win.C1FlexGrid
{
	public enum AllowDraggingEnum { None, Columns, Rows, Both }
	public enum AllowMergingEnum { None, Free }
	public enum AllowResizingEnum { None, Columns, Rows, Both }
	public enum AllowSortingEnum { None, SingleColumn }
	[Flags] public enum EditFlags { None = 0 }
	public enum KeyActionEnum { None, MoveDown }
	[Flags] public enum ScrollFlags { None = 0, DelayedScroll = 1 }
	public enum SelectionModeEnum { Default, Cell, Row }
	public enum ShowThemedHeadersEnum { None, Both }
	public enum VisualStyle { Custom, Office2007Silver }

	public class RowColEventArgs : EventArgs
	{
		public RowColEventArgs(int row, int col) { Row = row; Col = col; }
		public int Row { get; private set; }
		public int Col { get; private set; }
	}

	public delegate void RowColEventHandler(object sender, RowColEventArgs e);

	public class CellStyle
	{
		public string Name { get; internal set; }
		public Color BackColor { get; set; }
	}

	public class CellStyleCollection
	{
		private readonly Dictionary<string, CellStyle> styles = new Dictionary<string, CellStyle>();
		public CellStyle Add(string name)
		{
			CellStyle s = new CellStyle { Name = name };
			styles[name] = s;
			return s;
		}
	}

	public class GridTree
	{
		public Color LineColor { get; set; }
	}

	public class Column
	{
		private readonly C1FlexGrid grid;
		private readonly int index;
		internal Column(C1FlexGrid grid, int index) { this.grid = grid; this.index = index; }
		public string Caption { get { return grid.Columns[index].HeaderText; } set { grid.Columns[index].HeaderText = value; } }
		public int Width { get { return grid.Columns[index].Width; } set { grid.Columns[index].Width = value; } }
	}

	public class ColumnCollection
	{
		private readonly C1FlexGrid grid;
		internal ColumnCollection(C1FlexGrid grid) { this.grid = grid; }
		public int Count { get { return grid.ColumnCount; } set { grid.ColumnCount = value; } }
		public Column this[int index] { get { grid.EnsureSize(0, index); return new Column(grid, index); } }
	}

	public class RowCollection
	{
		private readonly C1FlexGrid grid;
		internal RowCollection(C1FlexGrid grid) { this.grid = grid; }
		/// <summary>Rows with the header row counted.</summary>
		public int Count
		{
			get { return grid.RowCount + 1; }
			set { if (grid.ColumnCount == 0) grid.ColumnCount = 1; grid.RowCount = Math.Max(0, value - 1); }
		}
		public int DefaultSize { get { return grid.RowTemplate.Height; } set { grid.RowTemplate.Height = value; } }
	}

	public class C1FlexGrid : DataGridView, ISupportInitialize
	{
		private readonly Dictionary<Point, Image> images = new Dictionary<Point, Image>();
		private string columnInfo;

		public event EventHandler RowColChange;
		public event EventHandler SelChange;
		public event RowColEventHandler AfterEdit;

		public C1FlexGrid()
		{
			RowHeadersVisible = false;
			AllowUserToAddRows = false;
			AllowUserToDeleteRows = false;
			MultiSelect = false;
			base.SelectionMode = DataGridViewSelectionMode.CellSelect;
			EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
			Rows = new RowCollection(this);
			Cols = new ColumnCollection(this);
			Styles = new CellStyleCollection();
			Tree = new GridTree();
		}

		public new RowCollection Rows { get; private set; }
		public ColumnCollection Cols { get; private set; }
		public CellStyleCollection Styles { get; private set; }
		public GridTree Tree { get; private set; }
		public bool AllowEditing { get { return !ReadOnly; } set { ReadOnly = !value; } }
		/// <summary>
		/// AllowDragging, AllowMergingFixed, AllowResizing and AllowSorting are only stored, and
		/// they change nothing about what the user may do in this stub.
		/// </summary>
		public AllowDraggingEnum AllowDragging { get; set; }
		public AllowMergingEnum AllowMergingFixed { get; set; }
		public AllowResizingEnum AllowResizing { get; set; }
		public AllowSortingEnum AllowSorting { get; set; }
		public new Util.BaseControls.BorderStyleEnum BorderStyle
		{
			get { return base.BorderStyle == System.Windows.Forms.BorderStyle.None ? Util.BaseControls.BorderStyleEnum.None : Util.BaseControls.BorderStyleEnum.FixedSingle; }
			set { base.BorderStyle = value == Util.BaseControls.BorderStyleEnum.None ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle; }
		}
		public EditFlags EditOptions { get; set; }
		public KeyActionEnum KeyActionEnter { get; set; }
		public ScrollFlags ScrollOptions { get; set; }
		/// <summary>
		/// SelectionMode is only stored; the underlying grid always selects single cells, even for
		/// Row, which in C1FlexGrid selects whole rows.
		/// </summary>
		public new SelectionModeEnum SelectionMode { get; set; }
		public ShowThemedHeadersEnum ShowThemedHeaders { get; set; }
		public VisualStyle VisualStyle { get; set; }
		public string StyleInfo { get; set; }

		/// <summary>"columns,fixedColumns,...": only the column count is used.</summary>
		public string ColumnInfo
		{
			get { return columnInfo; }
			set
			{
				columnInfo = value;
				int n;
				if (value != null && int.TryParse(value.Split(',')[0], out n) && n > 0) ColumnCount = n;
			}
		}

		public int Row
		{
			get { return CurrentCell == null ? -1 : CurrentCell.RowIndex + 1; }
			set { if (value >= 1 && value <= RowCount) CurrentCell = this[Math.Max(Col, 0), value - 1]; }
		}
		/// <summary>
		/// RowSel and ColSel always equal Row and Col here; in C1FlexGrid they give the far corner
		/// of a selected range, which can differ from the cursor cell.
		/// </summary>
		public int RowSel { get { return Row; } }
		public int Col { get { return CurrentCell == null ? -1 : CurrentCell.ColumnIndex; } }
		public int ColSel { get { return Col; } }

		internal void EnsureSize(int row, int col)
		{
			if (col >= ColumnCount) ColumnCount = col + 1;
			if (row > RowCount) RowCount = row;
		}

		public object GetData(int row, int col)
		{
			if (col < 0 || col >= ColumnCount || row < 0 || row > RowCount) return null;
			if (row == 0) return Columns[col].HeaderText;
			return this[col, row - 1].Value;
		}

		public string GetDataDisplay(int row, int col)
		{
			object v = GetData(row, col);
			return v == null ? "" : Convert.ToString(v);
		}

		/// <summary>
		/// coerce is ignored: the value is stored as given, where C1FlexGrid converts it to the
		/// column's data type when coerce is true.
		/// </summary>
		public bool SetData(int row, int col, object value, bool coerce)
		{
			if (row < 0 || col < 0) return false;
			EnsureSize(row, col);
			if (row == 0) Columns[col].HeaderText = Convert.ToString(value);
			else this[col, row - 1].Value = value;
			return true;
		}

		public void SetCellImage(int row, int col, Image image)
		{
			images[new Point(col, row - 1)] = image;
			if (row > 0 && row <= RowCount && col < ColumnCount) InvalidateCell(col, row - 1);
		}

		protected override void OnCellPainting(DataGridViewCellPaintingEventArgs e)
		{
			base.OnCellPainting(e);
			Image img;
			if (e.RowIndex < 0 || !images.TryGetValue(new Point(e.ColumnIndex, e.RowIndex), out img) || img == null) return;
			e.Paint(e.ClipBounds, DataGridViewPaintParts.Background | DataGridViewPaintParts.Border);
			e.Graphics.DrawImage(img, e.CellBounds.X + 1, e.CellBounds.Y + 1, Math.Min(img.Width, e.CellBounds.Width - 2), Math.Min(img.Height, e.CellBounds.Height - 2));
			e.Paint(e.ClipBounds, DataGridViewPaintParts.ContentForeground);
			e.Handled = true;
		}

		protected override void OnCurrentCellChanged(EventArgs e)
		{
			base.OnCurrentCellChanged(e);
			if (RowColChange != null) RowColChange(this, e);
			if (SelChange != null) SelChange(this, e);
		}

		// A click only selects (Mono's grid would open its editor on a click on the current cell, and the
		// second click of a double-click would go to it): typing or F2 edits, a double-click is DoubleClick.
		protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
		{
			return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, false);
		}

		protected override void OnCellEndEdit(DataGridViewCellEventArgs e)
		{
			base.OnCellEndEdit(e);
			if (AfterEdit != null) AfterEdit(this, new RowColEventArgs(e.RowIndex + 1, e.ColumnIndex));
		}

		public void BeginInit() { }
		public void EndInit() { }
	}
}
