// Stands in for Origin's objects: pages, sheets, columns, matrix objects, graph layers, plots and
// colormaps, kept in memory behind the automation interfaces. Each prints one line for each thing
// that it does. Members that no program calls throw NotSupportedException.
namespace Origin
{
	using System;
	using System.Collections;
	using System.Collections.Generic;
	using System.Globalization;
	using System.Linq;

	internal class StandInBase : OriginBase
	{
		public IOApplication Application => throw Unsupported();

		public object Parent => throw Unsupported();

		internal static Exception Unsupported() => new NotSupportedException("Not in the Origin stand-in");
	}

	/// <summary>
	/// The members every Origin object has. Page is the name of the page that holds the object,
	/// which the printed lines begin with.
	/// </summary>
	internal class StandInObject : StandInBase, OriginObject
	{
		internal readonly string Page;

		internal StandInObject(string page, string name)
		{
			Page = page;
			Name = name;
		}

		public string Name { get; set; }

		public string LongName { get => throw Unsupported(); set => throw Unsupported(); }

		public int Destroy() => throw Unsupported();

		public int Show { get => throw Unsupported(); set => throw Unsupported(); }

		public int Index { get => throw Unsupported(); set => throw Unsupported(); }

		public object BinaryStorageNames => throw Unsupported();

		public object GetBinaryStorageData(string Name, object format) => throw Unsupported();

		public void SetBinaryStorageData(string Name, object values) => throw Unsupported();

		public TreeNode Theme { get => throw Unsupported(); set => throw Unsupported(); }

		public string GetMetaData(string Name, bool bVisibleToUser) => throw Unsupported();

		public bool SetMetaData(string xml, string Name, bool bVisibleToUser) => throw Unsupported();

		/// <summary>
		/// The stand-in runs no LabTalk: it prints the line it received and gives 0.
		/// </summary>
		public int Execute(string LabTalkStr)
		{
			Say("LabTalk " + LabTalkStr);
			return 0;
		}

		public bool Activate() => throw Unsupported();

		internal void Say(string what)
		{
			StandInOrigin.Say(Page + ": " + what);
		}
	}

	internal class StandInDataObject : StandInObject
	{
		internal StandInDataObject(string page, string name) : base(page, name)
		{
		}

		public COLDATAFORMAT DataFormat { get; set; }

		public int DisplayFormat { get => throw Unsupported(); set => throw Unsupported(); }

		public DIGITMOD DigitMode { get => throw Unsupported(); set => throw Unsupported(); }

		public int Digits { get => throw Unsupported(); set => throw Unsupported(); }
	}

	/// <summary>
	/// Items in order, found by index or by name (names ignore case); null where there is none.
	/// </summary>
	internal class StandInCollection<T> : StandInBase, CollectionsBase where T : class, OriginObject
	{
		internal readonly List<T> Items = new List<T>();

		public int Count => Items.Count;

		public IEnumerator GetEnumerator() => Items.GetEnumerator();

		internal T Find(object index)
		{
			if(index is string name)
				return Items.Find(item => string.Equals(item.Name, name, StringComparison.OrdinalIgnoreCase));
			int n = Convert.ToInt32(index);
			return n >= 0 && n < Items.Count ? Items[n] : null;
		}
	}

	internal class LayerList : StandInCollection<OriginObject>, Layers
	{
		public object this[object Index] => Find(Index);
	}

	internal class PageList : StandInCollection<StandInPage>, WorksheetPages, GraphPages
	{
		public Page this[object Index] => Find(Index);
	}

	internal class MatrixPageList : PageList, MatrixPages
	{
		private readonly StandInOrigin origin;

		internal MatrixPageList(StandInOrigin origin)
		{
			this.origin = origin;
		}

		public MatrixPage Add() => (MatrixPage)Find(origin.CreatePage(PAGETYPES.OPT_MATRIX, "MBook1"));
	}

	/// <summary>
	/// A page starts with one layer.
	/// </summary>
	internal class StandInPage : StandInObject, Page
	{
		private readonly LayerList layers = new LayerList();

		internal StandInPage(string name, PAGETYPES type, OriginObject layer) : base(name, name)
		{
			Type = (int)type;
			layers.Items.Add(layer);
		}

		public int Type { get; }

		public Layers Layers => layers;
	}

	internal class Workbook : StandInPage, WorksheetPage
	{
		internal Workbook(string name) : base(name, PAGETYPES.OPT_WORKSHEET, new StandInWorksheet(name))
		{
		}
	}

	internal class MatrixBook : StandInPage, MatrixPage
	{
		internal MatrixBook(string name) : base(name, PAGETYPES.OPT_MATRIX, new StandInMatrixSheet(name))
		{
		}
	}

	/// <summary>
	/// A new sheet has 2 columns, named A, B, ..., and 32 rows; Rows grows as data goes past it.
	/// </summary>
	internal class StandInWorksheet : StandInObject, Worksheet
	{
		private readonly ColumnList columns = new ColumnList();

		internal StandInWorksheet(string page) : base(page, "Sheet1")
		{
			Resize(2);
		}

		public Columns Columns => columns;

		public int Cols
		{
			get => columns.Count;
			set
			{
				Resize(value);
				Say(value + " columns");
			}
		}

		public int Rows { get; set; } = 32;

		/// <summary>
		/// Writes a two-dimensional array from (r1, c1), adding columns where it goes past the last.
		/// Row -1 is the first row after the last one that holds data in the columns being written.
		/// </summary>
		public void SetData(object data, int r1, int c1)
		{
			Array values = (Array)data;
			int height = values.GetLength(0), width = values.GetLength(1);
			if(r1 < 0)
				r1 = columns.Items.Skip(c1).Take(width).Select(column => column.Length).DefaultIfEmpty(0).Max();
			if(columns.Count < c1 + width)
				Resize(c1 + width);
			for(int r = 0; r < height; r++)
			{
				string[] row = new string[width];
				for(int c = 0; c < width; c++)
				{
					columns.Items[c1 + c].Set(r1 + r, values.GetValue(r, c));
					row[c] = Convert.ToString(values.GetValue(r, c), CultureInfo.InvariantCulture);
				}
				Say("row " + (r1 + r) + " from column " + c1 + ": " + string.Join(" ", row));
			}
			Rows = Math.Max(Rows, r1 + height);
		}

		/// <summary>
		/// Empties columns c1 to c2, where -1 is the last column.
		/// </summary>
		public void ClearData(int c1, int c2)
		{
			int last = c2 < 0 ? columns.Count - 1 : c2;
			for(int c = c1; c <= last; c++)
				columns.Items[c].Clear();
			Say("columns " + c1 + " to " + last + " cleared");
		}

		/// <summary>
		/// -1 means to the end. A plot of the range is named after the book and its last column.
		/// </summary>
		public DataRange NewDataRange(int r1, int c1, int r2, int c2) =>
			new StandInDataRange(Page, columns.Items[c2 < 0 ? columns.Count - 1 : c2].Name);

		private void Resize(int count)
		{
			while(columns.Count < count)
				columns.Items.Add(new StandInColumn(Page, ColumnName(columns.Count)));
			columns.Items.RemoveRange(count, columns.Count - count);
		}

		private static string ColumnName(int index) =>
			(index < 26 ? "" : ColumnName(index / 26 - 1)) + (char)('A' + index % 26);
	}

	internal class ColumnList : StandInCollection<StandInColumn>, Columns
	{
		public Column this[object Index] => Find(Index);
	}

	internal class StandInColumn : StandInDataObject, Column
	{
		private readonly List<object> values = new List<object>();
		private COLTYPES type;

		internal StandInColumn(string page, string name) : base(page, name)
		{
		}

		public COLTYPES Type
		{
			get => type;
			set
			{
				type = value;
				Say("column " + Name + " set to " + value);
			}
		}

		/// <summary>
		/// The number of rows up to the last one that holds data.
		/// </summary>
		internal int Length => values.FindLastIndex(value => value != null) + 1;

		internal void Set(int row, object value)
		{
			while(values.Count <= row)
				values.Add(null);
			values[row] = value;
		}

		internal void Clear()
		{
			values.Clear();
		}
	}

	internal class StandInDataRange : StandInBase, DataRange
	{
		internal readonly string Book, LastColumn;

		internal StandInDataRange(string book, string lastColumn)
		{
			Book = book;
			LastColumn = lastColumn;
		}
	}

	/// <summary>
	/// A graph page's layer holds the plots.
	/// </summary>
	internal class StandInGraphLayer : StandInObject, GraphLayer
	{
		private readonly PlotList plots;

		internal StandInGraphLayer(string page) : base(page, "Layer1")
		{
			plots = new PlotList(page);
		}

		public DataPlots DataPlots => plots;
	}

	internal class PlotList : StandInCollection<StandInPlot>, DataPlots
	{
		private readonly string graph;

		internal PlotList(string graph)
		{
			this.graph = graph;
		}

		public DataPlot Add(DataRange dr, PLOTTYPES plottype)
		{
			StandInDataRange range = (StandInDataRange)dr;
			StandInPlot plot = new StandInPlot(graph, range.Book + "_" + range.LastColumn);
			Items.Add(plot);
			plot.Say("plot " + plot.Name + " added, " + plottype);
			return plot;
		}

		public DataPlot this[object Index] => Find(Index);
	}

	internal class StandInPlot : StandInObject, DataPlot
	{
		internal StandInPlot(string page, string name) : base(page, name)
		{
			ColorMap = new StandInColorMap(page + " " + name);
		}

		public ColorMap ColorMap { get; }
	}

	/// <summary>
	/// A new matrix sheet is 32 x 32.
	/// </summary>
	internal class StandInMatrixSheet : StandInObject, MatrixSheet
	{
		private readonly MatrixObjectList objects;
		private int cols = 32, rows = 32;

		internal StandInMatrixSheet(string page) : base(page, "MSheet1")
		{
			objects = new MatrixObjectList(page);
		}

		public int Cols
		{
			get => cols;
			set
			{
				cols = value;
				SaySize();
			}
		}

		public int Rows
		{
			get => rows;
			set
			{
				rows = value;
				SaySize();
			}
		}

		public MatrixObjects MatrixObjects => objects;

		private void SaySize()
		{
			Say("matrix sheet set to " + cols + " columns x " + rows + " rows");
		}
	}

	internal class MatrixObjectList : StandInCollection<StandInMatrixObject>, MatrixObjects
	{
		private readonly string page;

		internal MatrixObjectList(string page)
		{
			this.page = page;
		}

		public MatrixObject Add()
		{
			StandInMatrixObject matrix = new StandInMatrixObject(page, "MObj" + (Count + 1));
			Items.Add(matrix);
			matrix.Say("matrix object " + matrix.Name + " added");
			return matrix;
		}
	}

	/// <summary>
	/// Keeps the values written to it, its data format and whether it is viewed as an image.
	/// </summary>
	internal class StandInMatrixObject : StandInDataObject, MatrixObject
	{
		internal Array Data;

		internal StandInMatrixObject(string page, string name) : base(page, name)
		{
			ColorMap = new StandInColorMap(page + " " + name);
		}

		public ColorMap ColorMap { get; }

		public bool ViewImage { get; set; }

		/// <summary>
		/// Prints the size and the first, middle and last values.
		/// </summary>
		public void SetData(object data, int r1, int c1)
		{
			Data = (Array)data;
			int height = Data.GetLength(0), width = Data.GetLength(1);
			Say(string.Format("matrix object {0} written, {1} x {2} from ({3}, {4}), {5}{6}: [0,0]={7} [{8},{9}]={10} [{11},{12}]={13}",
				Name, height, width, r1, c1, DataFormat, ViewImage ? ", viewed as image" : "", Data.GetValue(0, 0),
				height / 2, width / 2, Data.GetValue(height / 2, width / 2), height - 1, width - 1, Data.GetValue(height - 1, width - 1)));
		}
	}

	/// <summary>
	/// Takes n + 1 ascending levels for n colours; anything else is refused and changes nothing.
	/// </summary>
	internal class StandInColorMap : StandInBase, ColorMap
	{
		private readonly string owner;
		internal double[] Levels;
		internal int[] Colors;

		internal StandInColorMap(string owner)
		{
			this.owner = owner;
		}

		public bool SetLevels(object levels, object colors)
		{
			double[] l = ((Array)levels).Cast<object>().Select(Convert.ToDouble).ToArray();
			int[] c = ((Array)colors).Cast<object>().Select(Convert.ToInt32).ToArray();
			if(c.Length == 0 || l.Length != c.Length + 1 || l.Zip(l.Skip(1), (a, b) => a >= b).Any(x => x))
			{
				StandInOrigin.Say(owner + ": colormap refused, " + l.Length + " levels for " + c.Length + " colors");
				return false;
			}
			Levels = l;
			Colors = c;
			StandInOrigin.Say(string.Format(CultureInfo.InvariantCulture, "{0}: colormap set, {1} levels {2} to {3}, {4} colors {5} to {6}",
				owner, l.Length, l[0], l[l.Length - 1], c.Length, Rgb(c[0]), Rgb(c[c.Length - 1])));
			return true;
		}

		private static string Rgb(int color) => "RGB(" + (color & 255) + "," + (color >> 8 & 255) + "," + (color >> 16 & 255) + ")";
	}
}
