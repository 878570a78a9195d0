// Stands in for Origin, the automation server that the programs drive. This machine has no COM, so
// these plain managed classes are compiled into the Origin assembly in its place: they keep in
// memory what the programs send and print one line for each thing that they do. No window, no
// drawing and no LabTalk interpreter.
namespace Origin
{
	using System;
	using System.IO;

	/// <summary>
	/// Stands in for starting a new Origin: each instance is a new, empty Origin of its own.
	/// </summary>
	public class ApplicationClass : IOApplication
	{
		private readonly StandInOrigin origin;

		public ApplicationClass() : this(new StandInOrigin())
		{
			StandInOrigin.Say("new Origin started");
		}

		internal ApplicationClass(StandInOrigin origin)
		{
			this.origin = origin;
		}

		public GraphPages GraphPages => origin.Graphs;

		public WorksheetPages WorksheetPages => origin.Workbooks;

		public MatrixPages MatrixPages => origin.MatrixBooks;

		public void NewProject()
		{
			origin.Clear();
			StandInOrigin.Say("new project");
		}

		public MAINWND_VISIBLE Visible
		{
			get => origin.Visible;
			set
			{
				origin.Visible = value;
				StandInOrigin.Say("main window " + value);
			}
		}

		public Worksheet FindWorksheet(string Name) => (Worksheet)origin.Workbooks.Find(Name)?.Layers[0];

		/// <summary>
		/// An empty name gives the active matrix sheet, the one of the matrix book made last.
		/// </summary>
		public MatrixSheet FindMatrixSheet(string Name) =>
			Name.Length == 0 ? origin.ActiveMatrixSheet : (MatrixSheet)origin.MatrixBooks.Find(Name)?.Layers[0];

		public GraphLayer FindGraphLayer(string Name) => (GraphLayer)origin.Graphs.Find(Name)?.Layers[0];

		public string CreatePage(int type, string Name, string templateName, int option) =>
			origin.CreatePage((PAGETYPES)type, Name);

		/// <summary>
		/// A stand-in project is a text file that names one workbook a line; each gets one empty sheet.
		/// </summary>
		public bool Load(string path, bool readOnly)
		{
			string[] books;
			try
			{
				books = File.ReadAllLines(path);
			}
			catch(Exception ex) when(ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException || ex is NotSupportedException)
			{
				StandInOrigin.Say("cannot load project " + path);
				return false;
			}
			origin.Clear();
			foreach(string book in books)
			{
				if(book.Trim().Length > 0)
					origin.CreatePage(PAGETYPES.OPT_WORKSHEET, book.Trim());
			}
			StandInOrigin.Say("project loaded: " + path);
			return true;
		}

		/// <summary>
		/// Only %Y, the user files folder, is known: ORIGIN_USER_FILES, else the current folder.
		/// </summary>
		public string get_LTStr(string Name)
		{
			if(Name != "%Y")
				throw new NotSupportedException("The Origin stand-in knows no LabTalk string " + Name);
			string folder = Environment.GetEnvironmentVariable("ORIGIN_USER_FILES");
			if(string.IsNullOrEmpty(folder))
				folder = Directory.GetCurrentDirectory();
			return folder.EndsWith(Path.DirectorySeparatorChar.ToString()) ? folder : folder + Path.DirectorySeparatorChar;
		}
	}

	/// <summary>
	/// Stands in for attaching to the running Origin: every instance in the process shares the one
	/// Origin made on first use.
	/// </summary>
	public class ApplicationSIClass : ApplicationClass, ApplicationSI
	{
		private static StandInOrigin running;

		public ApplicationSIClass() : base(running ?? (running = new StandInOrigin()))
		{
			StandInOrigin.Say("attached to the running Origin");
		}
	}

	/// <summary>
	/// One Origin of the stand-in: its main window state and its project's pages.
	/// </summary>
	internal class StandInOrigin
	{
		internal MAINWND_VISIBLE Visible = MAINWND_VISIBLE.MAINWND_HIDE;
		internal readonly PageList Workbooks = new PageList(), Graphs = new PageList();
		internal readonly MatrixPageList MatrixBooks;
		internal MatrixSheet ActiveMatrixSheet;

		internal StandInOrigin()
		{
			MatrixBooks = new MatrixPageList(this);
		}

		internal static void Say(string line)
		{
			Console.WriteLine("Origin: " + line);
		}

		internal void Clear()
		{
			Workbooks.Items.Clear();
			Graphs.Items.Clear();
			MatrixBooks.Items.Clear();
			ActiveMatrixSheet = null;
		}

		/// <summary>
		/// Makes a page named name or, where that is taken, name followed by the first free number,
		/// and gives the name used. A new matrix book's sheet becomes the active matrix sheet.
		/// </summary>
		internal string CreatePage(PAGETYPES type, string name)
		{
			string free = name;
			for(int n = 1; (Workbooks.Find(free) ?? Graphs.Find(free) ?? MatrixBooks.Find(free)) != null; n++)
				free = name + n;
			switch(type)
			{
				case PAGETYPES.OPT_WORKSHEET:
					Workbooks.Items.Add(new Workbook(free));
					break;
				case PAGETYPES.OPT_GRAPH:
					Graphs.Items.Add(new StandInPage(free, type, new StandInGraphLayer(free)));
					break;
				case PAGETYPES.OPT_MATRIX:
					MatrixBook book = new MatrixBook(free);
					MatrixBooks.Items.Add(book);
					ActiveMatrixSheet = (MatrixSheet)book.Layers[0];
					break;
				default:
					throw new NotSupportedException("The Origin stand-in makes no page of type " + type);
			}
			Say(type + " page " + free + " created");
			return free;
		}
	}
}
