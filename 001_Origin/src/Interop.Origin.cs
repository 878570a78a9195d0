/*
 * Declares COM interop interfaces that let managed code reach a COM server's data objects, data
 * plots and plot collections. Each interface is marked ComImport with a fixed GUID and flagged
 * dual and dispatchable. Calls can therefore bind through vtable slots, taken in declaration
 * order, or through IDispatch by the DispId given. .NET interface inheritance does not add base
 * members to a COM vtable, so each derived interface redeclares every inherited member with `new`,
 * in the base's order, before its own members. Strings cross as BSTRs and untyped values as
 * VARIANTs.
 */
namespace Origin
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// Data object interface that extends DataObjectBase with four formatting properties. Its first
	/// members repeat DataObjectBase slot for slot, so that vtable calls through this interface
	/// land on the same entries as through the base.
	/// </summary>
	[ComImport]
	[Guid("059E94BF-C38C-43F9-AD59-B406E4445CF7")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface DataObject : DataObjectBase
	{
		/// <summary>
		/// The DispIds on the property and on each accessor must match the base declaration.
		/// Late-bound callers resolve members by these numbers, so a mismatch sends the call to a
		/// different member.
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
		/// Marshalled as IDispatch, so the result is a late-bound object typed only as object.
		/// Callers must cast it to a concrete interface, or use dynamic, to reach its members.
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
		/// The setter's [In] BStr marshalling copies the managed string into a BSTR for the call.
		/// The server's changes to that buffer do not flow back to the caller.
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

		/// <summary>
		/// Returned as a VARIANT, so the managed value's type depends on what the server puts in
		/// it. Callers must check the runtime type before casting.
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
		/// Because `format` is [Optional], C# callers may leave it out. The interop layer then
		/// passes a missing-argument VARIANT rather than null.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65846)]
		[return: MarshalAs(UnmanagedType.Struct)]
		new object GetBinaryStorageData(
			[In] [MarshalAs(UnmanagedType.BStr)] string Name,
			[In] [Optional] [MarshalAs(UnmanagedType.Struct)] object format);

		/// <summary>
		/// `values` is marshalled as a VARIANT, so any managed value the interop layer can convert
		/// to a VARIANT may be passed.
		/// </summary>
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

		/// <summary>
		/// GetMetaData (65851) is declared before SetMetaData (65850), and this order matches the
		/// base interface. Vtable slots follow declaration order, not DispId order, so swapping the
		/// two would make each call the other's slot.
		/// </summary>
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

		/// <summary>
		/// The string is passed through unchanged, and the int result is whatever the server
		/// returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65852)]
		new int Execute(
			[In] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65853)]
		new bool Activate();

		/// <summary>
		/// Members below exist only on DataObject. They sit after all the inherited slots, so they
		/// must stay last for the earlier slots to keep their positions.
		/// </summary>
		[DispId(197124)]
		COLDATAFORMAT DataFormat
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
		/// DisplayFormat and Digits are plain ints with no range check on the managed side. Any
		/// validation happens in the server.
		/// </summary>
		[DispId(197121)]
		int DisplayFormat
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
		DIGITMOD DigitMode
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
		int Digits
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197123)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(197123)]
			[param: In]
			set;
		}
	}

	/// <summary>
	/// Shared base for single data items such as DataObject and DataPlot. It repeats OriginObject's
	/// members, then adds storage, metadata, theme, Execute and Activate slots, which the derived
	/// interfaces copy in the same order.
	/// </summary>
	[ComImport]
	[Guid("789D68BB-B2C5-47E5-9FFF-D4D528F9A465")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface DataObjectBase : OriginObject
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

		/// <summary>
		/// This is the same optional-argument declaration as on DataObject. The two must stay
		/// identical, because DataObject's matching slot depends on it.
		/// </summary>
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
	}

	/// <summary>
	/// Collection base for data-object collections. It repeats CollectionsBase's Count and
	/// enumerator so that the vtable layout carries over to DataPlots.
	/// </summary>
	[ComImport]
	[Guid("66A5A5BD-A8B9-4E0E-9604-1A5DDF5BCE55")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface DataObjectBases : CollectionsBase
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

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		/// <summary>
		/// DispId -4 is the standard COM new-enum member. The custom marshaler wraps the server's
		/// IEnumVARIANT as a managed IEnumerator, which is what lets `foreach` run over the
		/// collection.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
	}

	/// <summary>
	/// A single data plot, with all DataObjectBase slots repeated in order and then a ColorMap
	/// property added at the end.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("DA9AB0B7-4E11-4034-B5F4-034CE0FA54B4")]
	public interface DataPlot : DataObjectBase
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
		/// The property has a getter only, so callers change the colour map through the returned
		/// interface rather than by replacing it.
		/// </summary>
		[DispId(262576)]
		ColorMap ColorMap
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(262576)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}

	/// <summary>
	/// Typed collection of DataPlot items. It repeats the DataObjectBases slots, then adds Add and
	/// a default indexer.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("54C3F44E-75AE-4478-865D-1FF665645BD2")]
	public interface DataPlots : DataObjectBases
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

		[DispId(65808)]
		new int Count
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(65808)]
			get;
		}

		/// <summary>
		/// The same enumerator declaration as in DataObjectBases. Items come back as object and
		/// need a cast to DataPlot inside a `foreach`.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();

		/// <summary>
		/// Creates a plot from the given DataRange using the requested PLOTTYPES value, and returns
		/// the new DataPlot interface. The collection itself is changed on the server side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(131360)]
		[return: MarshalAs(UnmanagedType.Interface)]
		DataPlot Add(
			[In] [MarshalAs(UnmanagedType.Interface)] DataRange dr,
			[In] PLOTTYPES plottype);

		/// <summary>
		/// DispId 0 is the standard COM default-value member, so late-bound callers reach this
		/// getter through plain indexing. The index is sent as a VARIANT, so the type of the
		/// managed value passed decides what the server receives.
		/// </summary>
		[DispId(0)]
		DataPlot this[
			[In] [MarshalAs(UnmanagedType.Struct)] object Index]
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}
	}
}
