/*
 * Declares managed views of a COM automation object model: a few enums used as property types, and
 * dual interfaces for the application, pages, sheets, layers, columns, matrix objects, typed
 * collections and small helper objects. An ApplicationSI instance is the way in. Its page
 * collections and Find methods return pages and sheets, whose Layers, Columns, MatrixObjects and
 * DataPlots lead further down. Each member is a stub that the runtime forwards to the server
 * through the vtable, so the order in which members are declared fixes their slots. The interfaces
 * hold no state, and none is marked PreserveSig, so a failing HRESULT from any call is thrown as
 * an exception.
 */
namespace Origin
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// This is the value type of the Visible property on IOApplication and ApplicationSI. An enum
	/// crosses COM as its underlying int, so the server sees only the numbers 0 and 1, never the
	/// names.
	/// </summary>
	public enum MAINWND_VISIBLE
	{
		/// <summary>
		/// Zero is also default(MAINWND_VISIBLE), so an unassigned field or local of this type
		/// reads as MAINWND_HIDE.
		/// </summary>
		MAINWND_HIDE = 0,

		MAINWND_SHOW = 1,
	}

	/// <summary>
	/// This is the type of Column.Type. Numbering starts at 1, so default(COLTYPES) is 0, which has
	/// no named member. An int outside 1 to 3 returned by the server still converts into the enum
	/// as an unnamed value, so a switch over these three names needs a default branch.
	/// </summary>
	public enum COLTYPES
	{
		COLTYPE_X = 1,

		COLTYPE_Y = 2,

		COLTYPE_Z = 3,
	}

	/// <summary>
	/// This is the type of DataFormat on Column and MatrixObject. Only one value is named, and any
	/// other int the getter returns still lands in the enum unnamed, so code should not assume
	/// every value it reads is COL_DATAFORMAT_INTEGER16U.
	/// </summary>
	public enum COLDATAFORMAT
	{
		COL_DATAFORMAT_INTEGER16U = 1,
	}

	/// <summary>
	/// This is the type of DigitMode on Column and MatrixObject. It names no values, so a DIGITMOD
	/// comes only from that getter or from a cast such as (DIGITMOD)0, which is also its default
	/// value.
	/// </summary>
	public enum DIGITMOD
	{
	}

	/// <summary>
	/// The application interface that every Origin object hands back through Application. CreatePage,
	/// Load and LTStr have no entry in ODISPIDS, so their DispIds follow the application band's last one.
	/// </summary>
	[ComImport]
	[Guid("3F2A6C1E-8B4D-4E7A-9C15-2D7E6B90A341")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface IOApplication
	{
		/// <summary>
		/// IOApplication inherits no members, so its vtable begins right after the seven IUnknown
		/// and IDispatch slots, with GraphPages first. The order of the declarations below fixes
		/// each slot, while the DispIds, which skip numbers (52, 54, 55, 60, 67...), serve only
		/// late-bound IDispatch calls.
		/// </summary>
		[DispId(52)]
		GraphPages GraphPages
		{
			// InternalCall on a ComImport interface means the runtime supplies this body as a call
			// into the server; no managed code runs here.
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(52)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// The collection is returned as an interface pointer typed WorksheetPages, whose indexer
		/// gives back pages as the base Page type.
		/// </summary>
		[DispId(54)]
		WorksheetPages WorksheetPages
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(54)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// Unlike the other page collections, MatrixPages declares Add and no indexer, so matrix
		/// pages are created through it and reached by enumeration.
		/// </summary>
		[DispId(55)]
		MatrixPages MatrixPages
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(55)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// Takes and returns nothing; a failure reported by the server reaches the caller only as
		/// an exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(60)]
		void NewProject();

		/// <summary>
		/// The getter and setter share DispId 67, as property get and put do under IDispatch. The
		/// enum is marshalled as its int, so assigning (MAINWND_VISIBLE)5 compiles and sends 5
		/// unchanged.
		/// </summary>
		[DispId(67)]
		MAINWND_VISIBLE Visible
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(67)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(67)]
			[param: In]
			set;
		}

		/// <summary>
		/// The name travels as a BSTR. The result is an interface pointer wrapped as Worksheet, and
		/// a null pointer from the server becomes null in C#, so test the result before use.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(69)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Worksheet FindWorksheet(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// Same pattern as FindWorksheet, with a different DispId and result type; a null pointer
		/// from the server becomes null.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(71)]
		[return: MarshalAs(UnmanagedType.Interface)]
		MatrixSheet FindMatrixSheet(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// Same pattern again, returning a GraphLayer wrapper or null.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(73)]
		[return: MarshalAs(UnmanagedType.Interface)]
		GraphLayer FindGraphLayer(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);

		/// <summary>
		/// type and option are plain ints with no enum attached, so their accepted values are
		/// whatever the server defines. The BSTR result is copied into a managed string and the
		/// BSTR is freed by the marshaller.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(76)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string CreatePage(
			[In] int type,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.BStr)] string templateName,
			[In] int option);

		/// <summary>
		/// Both bools cross as VARIANT_BOOL, the default for COM interop, so true is sent as -1 and
		/// any non-zero result reads as true.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(77)]
		bool Load(
			[In] [MarshalAs(UnmanagedType.BStr)] string path,
			[In] bool readOnly);

		/// <summary>
		/// This is declared as a method named get_LTStr rather than as a property, so C# callers
		/// write app.get_LTStr(name). It still takes the vtable slot right after Load, and moving
		/// it would shift it into another slot.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(78)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_LTStr(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);
	}

	/// <summary>
	/// The interface of the Origin instance that is already running. CoClass lets both C# and Visual Basic
	/// write new ApplicationSI(), which creates an ApplicationSIClass. It adds no slot of its own.
	/// </summary>
	[ComImport]
	[Guid("7C91D2B4-1E5F-4A86-B3C7-58E2F04D9A16")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[CoClass(typeof(ApplicationSIClass))]
	public interface ApplicationSI : IOApplication
	{
		/// <summary>
		/// Every IOApplication member is repeated here with new, in the same order and with the
		/// same DispIds, because a COM-imported interface receives no vtable slots from its base.
		/// Dropping or reordering one would send calls made through ApplicationSI to the wrong
		/// slot.
		/// </summary>
		[DispId(52)]
		new GraphPages GraphPages
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(52)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(54)]
		new WorksheetPages WorksheetPages
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(54)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(55)]
		new MatrixPages MatrixPages
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(55)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// Same slot and DispId as IOApplication.NewProject; the repeats below follow the base
		/// order exactly.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(60)]
		new void NewProject();

		/// <summary>
		/// The enum-typed Visible repeats the base's get and put pair, so both accessors stay at
		/// the same positions as in IOApplication.
		/// </summary>
		[DispId(67)]
		new MAINWND_VISIBLE Visible
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(67)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(67)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(69)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new Worksheet FindWorksheet(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(71)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new MatrixSheet FindMatrixSheet(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(73)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new GraphLayer FindGraphLayer(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(76)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string CreatePage(
			[In] int type,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.BStr)] string templateName,
			[In] int option);

		/// <summary>
		/// Load keeps its VARIANT_BOOL parameter and result as in the base declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(77)]
		new bool Load(
			[In] [MarshalAs(UnmanagedType.BStr)] string path,
			[In] bool readOnly);

		/// <summary>
		/// This is the last slot. A member added to IOApplication must also be added here at the
		/// same position, or every later slot in ApplicationSI will no longer line up.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(78)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string get_LTStr(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name);
	}

	/// <summary>
	/// Holds the members shared by page objects. It repeats the OriginObject list with new and ends
	/// at Activate, without the Type and Layers that WorksheetPage and MatrixPage add.
	/// </summary>
	[ComImport]
	[Guid("A4E81F37-62C9-4D0B-8E5A-C193B7D26F08")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface PageBase : OriginObject
	{
		/// <summary>
		/// DispIds 272 and 273 are the same on every interface in this namespace that declares
		/// Application and Parent, so a late-bound call by id reaches these members on any such
		/// object.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// Marshalled as IDispatch into object, so the caller gets a COM wrapper and must cast it
		/// to the interface it expects. The runtime answers that cast with QueryInterface, and a
		/// refusal throws InvalidCastException.
		/// </summary>
		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		/// <summary>
		/// The getter and setter share DispId 65840, and the string crosses as a BSTR in both
		/// directions.
		/// </summary>
		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		/// <summary>
		/// Uses the same BSTR get and put pattern as Name, at the next DispId.
		/// </summary>
		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		/// <summary>
		/// The int is the server's own return value, handed back as it is. Only a failing HRESULT
		/// is turned into an exception, so a non-zero or negative result here throws nothing.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		/// <summary>
		/// Show is an int rather than a bool or an enum, so callers pass the server's numeric
		/// values directly.
		/// </summary>
		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		/// <summary>
		/// A read-write int; the interop applies no range check, so out-of-range values are
		/// checked, if at all, by the server.
		/// </summary>
		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		/// <summary>
		/// Returned as a VARIANT unpacked into object, so its runtime type follows what the server
		/// stores. A SAFEARRAY of BSTR arrives as string[], and a SAFEARRAY of VARIANT arrives as
		/// object[], so check the type before casting.
		/// </summary>
		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		/// <summary>
		/// format is marked Optional, so a C# caller may leave it out. The compiler then passes
		/// Type.Missing, which reaches the server as a missing-argument VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		/// <summary>
		/// values is boxed into a VARIANT, and a managed array becomes a SAFEARRAY of the matching
		/// element type. For example, byte[] goes as VT_UI1 and double[] as VT_R8, so the element
		/// type picked in C# is the type the server receives.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		/// <summary>
		/// Both accessors carry a TreeNode interface pointer, and the setter passes a wrapper
		/// created in C# back to the server as that pointer.
		/// </summary>
		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		/// <summary>
		/// GetMetaData is declared before SetMetaData even though its DispId, 65851, is higher than
		/// SetMetaData's 65850. Declaration order decides the vtable slot, so the two must stay in
		/// this order in every interface that repeats them.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		/// <summary>
		/// xml comes first and Name second, whereas GetMetaData starts with Name. Swapping the two
		/// arguments still compiles because both are strings.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		/// <summary>
		/// LabTalkStr goes to the server as one BSTR, and the int result is the server's value,
		/// returned as it is.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		/// <summary>
		/// The bool result crosses as VARIANT_BOOL.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();
	}

	/// <summary>
	/// Repeats the OriginObject-level list, then Type and Layers from Page. The list matches
	/// MatrixPage member for member, so only the GUID separates the two, and the runtime asks the
	/// server for that GUID when a cast targets this interface.
	/// </summary>
	[ComImport]
	[Guid("5B0D9E62-F4A3-4C17-9D28-6E71A8C3B549")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface WorksheetPage : Page
	{
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// Read-only, with no enum attached, so the meaning of each number comes from the server.
		/// </summary>
		[DispId(131424)]
		new int Type
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(131424)]
			get;
		}

		/// <summary>
		/// Returns this page's Layers collection, which can be enumerated with foreach through
		/// DispId -4 or indexed with a VARIANT.
		/// </summary>
		[DispId(196880)]
		new Layers Layers
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(196880)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	/// <summary>
	/// Declares the same members as WorksheetPage, in the same order and with the same DispIds.
	/// Only the GUID differs, so a wrapper cast to one of the two cannot be used as the other
	/// without a further cast.
	/// </summary>
	[ComImport]
	[Guid("D6173A8E-9C2B-4F50-A4E6-13B85F7C0D92")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface MatrixPage : Page
	{
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// Same read-only int Type as on WorksheetPage, at DispId 131424.
		/// </summary>
		[DispId(131424)]
		new int Type
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(131424)]
			get;
		}

		/// <summary>
		/// Returns the same Layers collection type as WorksheetPage, so items still come back as
		/// object and need a cast.
		/// </summary>
		[DispId(196880)]
		new Layers Layers
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(196880)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	/// <summary>
	/// Cols, Rows and ClearData carry the DATASHEET ids, which a matrix sheet shares. SetData takes a
	/// two-dimensional array; a row of -1 appends after the last row that holds data.
	/// </summary>
	[ComImport]
	[Guid("2E8C4B71-0A6D-4391-B7F5-9D3E26A1C584")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface Worksheet : OriginObject
	{
		/// <summary>
		/// After the redeclared OriginObject members, Worksheet adds its own slots in this order:
		/// Cols, Rows, ClearData, NewDataRange, Columns and SetData.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// Cols and Rows are read-write plain ints. The marshaller does no checking, so a negative
		/// or oversized value reaches the server as it is.
		/// </summary>
		[DispId(262689)]
		int Cols
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262689)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262689)]
			[param: In]
			set;
		}

		/// <summary>
		/// Rows repeats the Cols pattern at the next DispId.
		/// </summary>
		[DispId(262690)]
		int Rows
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262690)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262690)]
			[param: In]
			set;
		}

		/// <summary>
		/// Both ints are required and are passed positionally, c1 then c2; nothing is optional
		/// here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(262691)]
		void ClearData(
			[In] int c1,
			[In] int c2);

		/// <summary>
		/// The four ints go in r1, c1, r2, c2 order. The result is a DataRange pointer, and
		/// DataRange declares only Application and Parent here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(262496)]
		[return: MarshalAs(UnmanagedType.Interface)]
		DataRange NewDataRange(
			[In] int r1,
			[In] int c1,
			[In] int r2,
			[In] int c2);

		/// <summary>
		/// A typed collection whose indexer returns Column, so unlike Layers no cast is needed on
		/// each item.
		/// </summary>
		[DispId(262497)]
		Columns Columns
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262497)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// data is boxed into a VARIANT. new double[3, 2] reaches the server as a 3 by 2 SAFEARRAY
		/// of VT_R8, while an int[,] of the same shape arrives as 32-bit integers instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(262501)]
		void SetData(
			[In] [MarshalAs(UnmanagedType.Struct)] object data,
			[In] int r1,
			[In] int c1);
	}

	/// <summary>
	/// Like Worksheet, it repeats the OriginObject members and then Cols and Rows at the same
	/// DispIds. It has no Columns, NewDataRange or SetData, so writing matrix values goes through
	/// the items of MatrixObjects, which carry SetData.
	/// </summary>
	[ComImport]
	[Guid("C83F5A09-7E14-4B62-91D8-4A6C0E2F7B35")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface MatrixSheet : OriginObject
	{
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// Cols and Rows match Worksheet's, so late-bound code reading either by DispId works on
		/// both sheet kinds.
		/// </summary>
		[DispId(262689)]
		int Cols
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262689)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262689)]
			[param: In]
			set;
		}

		[DispId(262690)]
		int Rows
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262690)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262690)]
			[param: In]
			set;
		}

		/// <summary>
		/// Returns the MatrixObjects collection, which offers Count, foreach and Add but declares
		/// no indexer.
		/// </summary>
		[DispId(262513)]
		MatrixObjects MatrixObjects
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262513)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	/// <summary>
	/// Repeats the OriginObject members and then adds only DataPlots as its own slot.
	/// </summary>
	[ComImport]
	[Guid("915B7E2C-3D48-4A0F-8C63-E7A2B4D19F60")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface GraphLayer : OriginObject
	{
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// Marshalled as an interface pointer typed DataPlots, with DispId 196896.
		/// </summary>
		[DispId(196896)]
		DataPlots DataPlots
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(196896)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	/// <summary>
	/// The item type of the Columns collection. Its list repeats DataObject's members, including
	/// the four format properties, and then adds Type as its own last slot.
	/// </summary>
	[ComImport]
	[Guid("6A2D0C95-B871-4E3F-A5C9-0F48D3E6B172")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface Column : DataObject
	{
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// The enum crosses as its int. COLDATAFORMAT names a single value, so other formats read
		/// here show up as unnamed enum values.
		/// </summary>
		[DispId(197124)]
		new COLDATAFORMAT DataFormat
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197124)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197124)]
			[param: In]
			set;
		}

		/// <summary>
		/// A plain int with no enum attached, shared in DispId and position with
		/// MatrixObject.DisplayFormat.
		/// </summary>
		[DispId(197121)]
		new int DisplayFormat
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197121)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197121)]
			[param: In]
			set;
		}

		/// <summary>
		/// Typed DIGITMOD, which names no values, so both reading and writing work in raw ints cast
		/// to the enum.
		/// </summary>
		[DispId(197122)]
		new DIGITMOD DigitMode
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197122)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197122)]
			[param: In]
			set;
		}

		/// <summary>
		/// A plain read-write int, declared after DigitMode and before Column's own Type.
		/// </summary>
		[DispId(197123)]
		new int Digits
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197123)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197123)]
			[param: In]
			set;
		}

		/// <summary>
		/// Not marked new, so this is Column's own slot after Digits. The enum setter sends 1, 2 or
		/// 3 for the named values, and any cast int otherwise.
		/// </summary>
		[DispId(262529)]
		COLTYPES Type
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262529)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262529)]
			[param: In]
			set;
		}
	}

	/// <summary>
	/// The item type of MatrixObjects. It uses the same DataObject list as Column, then adds
	/// SetData, ColorMap and ViewImage in that order.
	/// </summary>
	[ComImport]
	[Guid("F04E8B23-5C69-4D1A-9B7E-82C6A3F5D018")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface MatrixObject : DataObject
	{
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65840)]
		new string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65840)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(65841)]
		new string LongName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65841)]
			[param: In] [param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65842)]
		new int Destroy();

		[DispId(65843)]
		new int Show
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65843)]
			[param: In]
			set;
		}

		[DispId(65844)]
		new int Index
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65844)]
			[param: In]
			set;
		}

		[DispId(65845)]
		new object BinaryStorageNames
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65845)]
			[return: MarshalAs(UnmanagedType.Struct)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65847)]
		new void SetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [MarshalAs(UnmanagedType.Struct)] object values);

		[DispId(65848)]
		new TreeNode Theme
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65848)]
			[param: In] [param: MarshalAs(UnmanagedType.Interface)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65851)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string GetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65850)]
		new bool SetMetaData(
			[In] [MarshalAs(UnmanagedType.BStr)] string xml,
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] bool bVisibleToUser);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		[DispId(197124)]
		new COLDATAFORMAT DataFormat
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197124)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197124)]
			[param: In]
			set;
		}

		[DispId(197121)]
		new int DisplayFormat
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197121)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197121)]
			[param: In]
			set;
		}

		[DispId(197122)]
		new DIGITMOD DigitMode
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197122)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197122)]
			[param: In]
			set;
		}

		[DispId(197123)]
		new int Digits
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197123)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197123)]
			[param: In]
			set;
		}

		/// <summary>
		/// Same signature as Worksheet.SetData but with DispId 262548. data is boxed into a
		/// VARIANT, so a double[,] becomes a two-dimensional SAFEARRAY of doubles.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(262548)]
		void SetData(
			[In] [MarshalAs(UnmanagedType.Struct)] object data,
			[In] int r1,
			[In] int c1);

		/// <summary>
		/// Returns the ColorMap interface pointer, whose SetLevels accepts levels and colours as
		/// two arrays.
		/// </summary>
		[DispId(262550)]
		ColorMap ColorMap
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262550)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// A bool property that crosses as VARIANT_BOOL for both get and put.
		/// </summary>
		[DispId(262551)]
		bool ViewImage
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262551)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262551)]
			[param: In]
			set;
		}
	}

	/// <summary>
	/// The base of every collection: Count and the new-enum member follow Application and Parent.
	/// </summary>
	[ComImport]
	[Guid("48B6F1D7-A25E-4C83-86F0-3B9D7E1C2A64")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface CollectionsBase : OriginBase
	{
		/// <summary>
		/// The base of the six collections below. Each of them repeats Application, Parent, Count
		/// and GetEnumerator in this order before adding an indexer or an Add method.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		/// <summary>
		/// Read-only. The same DispId, 65808, is repeated in every collection, so a late-bound
		/// Count works on any of them.
		/// </summary>
		[DispId(65808)]
		int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		/// <summary>
		/// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the server's IEnumVARIANT as an
		/// IEnumerator, so foreach yields each item as object, and each item must then be cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		System.Collections.IEnumerator GetEnumerator();
	}

	/// <summary>
	/// A page's layers: a worksheet, matrix sheet or graph layer, late-bound, so callers cast it.
	/// </summary>
	[ComImport]
	[Guid("B5C91A6F-2E07-4D98-A3B4-7F16E0D85C29")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface Layers : CollectionsBase
	{
		/// <summary>
		/// Layers repeats the four CollectionsBase members in order and then adds its indexer as
		/// the fifth slot.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// DispId 0 makes this the default member. Index travels as a VARIANT, so any boxed value
		/// the server accepts, such as an int, can be passed, and the item comes back as IDispatch
		/// wrapped in object.
		/// </summary>
		[DispId(0)]
		object this[
			[In] [MarshalAs(UnmanagedType.Struct)] object Index]
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}
	}

	[ComImport]
	[Guid("0D7E3F58-C1A4-4B26-9E85-6A2B4C907F13")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface Columns : CollectionsBase
	{
		/// <summary>
		/// Columns uses the same four leading members and then adds a typed indexer.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Returns Column directly, so the runtime itself queries the item for the Column interface
		/// and a refusal throws at the indexer.
		/// </summary>
		[DispId(0)]
		Column this[
			[In] [MarshalAs(UnmanagedType.Struct)] object Index]
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	[ComImport]
	[Guid("8F4A2B61-D93C-4E75-B018-C5E7D2A6F340")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface WorksheetPages : CollectionsBase
	{
		/// <summary>
		/// WorksheetPages uses the same four leading members and then adds an indexer returning
		/// Page.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Returns the base Page type. A cast to WorksheetPage gives the same members under that
		/// interface's GUID.
		/// </summary>
		[DispId(0)]
		Page this[
			[In] [MarshalAs(UnmanagedType.Struct)] object Index]
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	[ComImport]
	[Guid("E2B97C04-6F1D-4A58-8D3A-91F0B6C42E7D")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface GraphPages : CollectionsBase
	{
		/// <summary>
		/// GraphPages repeats the collection layout of WorksheetPages exactly, except for its own
		/// GUID.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Also returns Page, so reaching graph-specific members needs a cast to a more specific
		/// interface.
		/// </summary>
		[DispId(0)]
		Page this[
			[In] [MarshalAs(UnmanagedType.Struct)] object Index]
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	[ComImport]
	[Guid("3C6D8A1F-47B2-4E09-A6C5-D8E3F1027B94")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface MatrixPages : CollectionsBase
	{
		/// <summary>
		/// MatrixPages repeats the four collection members and then puts Add where the other page
		/// collections put an indexer.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Has no indexer. Add occupies the slot after GetEnumerator, takes no arguments and
		/// returns the new page as MatrixPage.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(262448)]
		[return: MarshalAs(UnmanagedType.Interface)]
		MatrixPage Add();
	}

	[ComImport]
	[Guid("A9E05D3B-8C72-4F16-9B4D-2E6A7C18F053")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface MatrixObjects : CollectionsBase
	{
		/// <summary>
		/// MatrixObjects has the same layout as MatrixPages: the four collection members, then Add.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Add takes no arguments and returns the new item as MatrixObject. Its DispId, 131392,
		/// differs from MatrixPages.Add.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(131392)]
		[return: MarshalAs(UnmanagedType.Interface)]
		MatrixObject Add();
	}

	[ComImport]
	[Guid("17F3B6E8-D45A-4C0E-8A92-B3C60E4D7F21")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface DataRange : OriginBase
	{
		/// <summary>
		/// DataRange declares only Application and Parent, so the object returned by NewDataRange
		/// offers just these two members through this interface.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}
	}

	/// <summary>
	/// SetLevels takes n + 1 ascending levels for n colours; each colour is an RGB value, red in the low
	/// byte.
	/// </summary>
	[ComImport]
	[Guid("C4A8E2D0-3B61-4F97-A5E3-06D9B7F1C28A")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface ColorMap : OriginBase
	{
		/// <summary>
		/// ColorMap's own slot, SetLevels, comes after the two shared members.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}

		/// <summary>
		/// For two colours, levels needs three ascending values, for example {0.0, 0.5, 1.0}. In
		/// RGB with red in the low byte, pure red is 255 and pure blue is 16711680. An int[] of
		/// colours reaches the server as a SAFEARRAY of 32-bit ints, and the bool result crosses as
		/// VARIANT_BOOL.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(131088)]
		bool SetLevels(
			[In] [MarshalAs(UnmanagedType.Struct)] object levels,
			[In] [MarshalAs(UnmanagedType.Struct)] object colors);
	}

	[ComImport]
	[Guid("62D1F94B-A7C3-4E58-9F0B-E14A3C86D572")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface TreeNode : OriginBase
	{
		/// <summary>
		/// TreeNode declares only Application and Parent. It is the type that the Theme property on
		/// the objects above returns and accepts.
		/// </summary>
		[DispId(272)]
		new IOApplication Application
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(272)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(273)]
		new object Parent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(273)]
			[return: MarshalAs(UnmanagedType.IDispatch)]
			get;
		}
	}
}
