/*
 * Declares managed views of COM automation interfaces and the numbers used with them. The three
 * small enums name page kinds, page view modes and plot kinds. ODISPIDS lists dispatch
 * identifiers, and the DispId attributes on the interfaces repeat the same numbers, for example
 * 272 for Application and 65840 for Name. OriginBase, OriginObject and Page are ComImport
 * interfaces: the runtime matches each Guid to a COM interface and forwards every call to an
 * object supplied by the COM server, so none of them is implemented in C#. Each derived interface
 * restates its inherited members with new, in the same order and with the same DispIds, before
 * adding its own, because declaration order fixes the vtable slot each early-bound call uses.
 */
namespace Origin {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Dispatch identifiers for late-bound IDispatch calls. The values are not contiguous and the
    /// enum is not marked as flags, so each member stands alone and nothing here combines them
    /// bitwise. The interfaces below write these numbers as literals in their DispId attributes
    /// rather than referring to this enum, so editing a value here does not change those
    /// attributes.
    /// </summary>
    public enum ODISPIDS {
        /// <summary>
        /// Zero is the default of the enum, so an uninitialized ODISPIDS variable equals
        /// ODISPID_COLL_ITEM.
        /// </summary>
        ODISPID_COLL_ITEM = 0,
        
        /// <summary>
        /// The application-level identifiers run from 50 to 75 with no gaps.
        /// </summary>
        ODISPID_APP_PAGEBASES = 50,
        
        ODISPID_APP_PAGES = 51,
        
        ODISPID_APP_GRAPHPAGES = 52,
        
        ODISPID_APP_LAYOUTPAGES = 53,
        
        ODISPID_APP_WORKSHEETPAGES = 54,
        
        ODISPID_APP_MATRIXPAGES = 55,
        
        ODISPID_APP_NOTES = 56,
        
        ODISPID_APP_EXTERENALDLGPAGES = 57,
        
        ODISPID_APP_DATARANGE = 58,
        
        ODISPID_APP_ROOTFOLDER = 59,
        
        ODISPID_APP_NEWPROJECT = 60,
        
        ODISPID_APP_PROJINFO = 61,
        
        ODISPID_APP_ACTIVEFOLDER = 62,
        
        ODISPID_APP_TREEACCESS = 63,
        
        ODISPID_APP_TREECREATE = 64,
        
        ODISPID_APP_NAME = 65,
        
        ODISPID_APP_EXIT = 66,
        
        ODISPID_APP_VISIBLE = 67,
        
        ODISPID_APP_PATH = 68,
        
        ODISPID_APP_FINDWKS = 69,
        
        ODISPID_APP_REMINDERMSG = 70,
        
        ODISPID_APP_FIND_MAT_SHEET = 71,
        
        ODISPID_APP_HIDEONCLOSE = 72,
        
        ODISPID_APP_FIND_GRAPH = 73,
        
        ODISPID_APP_ACTIVE_PAGE = 74,
        
        ODISPID_APP_ACTIVE_NOTE = 75,
        
        /// <summary>
        /// ODISPID_APPLICATION and ODISPID_PARENT match DispId(272) and DispId(273) on Application
        /// and Parent in every interface below.
        /// </summary>
        ODISPID_APPLICATION = 272,
        
        ODISPID_PARENT = 273,
        
        ODISPID_COLL_COUNT = 65808,
        
        /// <summary>
        /// The values from 65840 to 65853 are the DispIds that OriginObject and Page give to Name
        /// through Activate.
        /// </summary>
        ODISPID_ORIGINOBJECT_NAME = 65840,
        
        ODISPID_ORIGINOBJECT_LONGNAME = 65841,
        
        ODISPID_ORIGINOBJECT_DESTROY = 65842,
        
        ODISPID_ORIGINOBJECT_SHOW = 65843,
        
        ODISPID_ORIGINOBJECT_INDEX = 65844,
        
        ODISPID_ORIGINOBJECT_STG_NAMES = 65845,
        
        ODISPID_ORIGINOBJECT_STG_GET = 65846,
        
        ODISPID_ORIGINOBJECT_STG_SET = 65847,
        
        ODISPID_ORIGINOBJECT_THEME = 65848,
        
        /// <summary>
        /// No member has the value 65849. METADATA_SET takes 65850 and METADATA_GET takes 65851,
        /// the same numbers that OriginObject gives SetMetaData and GetMetaData, even though it
        /// declares GetMetaData first.
        /// </summary>
        ODISPID_ORIGINOBJECT_METADATA_SET = 65850,
        
        ODISPID_ORIGINOBJECT_METADATA_GET = 65851,
        
        ODISPID_ORIGINOBJECT_LT_EXEC = 65852,
        
        ODISPID_ORIGINOBJECT_ACTIVATE = 65853,
        
        ODISPID_PRJINF_VERSION = 131073,
        
        ODISPID_PRJINF_ORGVERSION = 131074,
        
        ODISPID_COLORMAP_SET_LEVELS = 131088,
        
        ODISPID_FOLDERS_ADD = 131120,
        
        ODISPID_FOLDERS_FINDFROMPATH = 131121,
        
        ODISPID_TREENODE_VALUE = 131136,
        
        ODISPID_TREENODE_CHILDREN = 131137,
        
        ODISPID_TREENODE_FIRSTCHILD = 131138,
        
        ODISPID_TREENODE_NEXTSIBLING = 131139,
        
        ODISPID_LAYER_DATAOBJS = 131344,
        
        ODISPID_LAYER_ADD = 131345,
        
        ODISPID_LAYER_ADDCOPY = 131346,
        
        ODISPID_PLOTOBJS_ADD = 131360,
        
        ODISPID_COLUMNS_ADD = 131376,
        
        ODISPID_MATRIXOBJS_ADD = 131392,
        
        ODISPID_FOLDER_FOLDERS = 131408,
        
        ODISPID_FOLDER_PAGES = 131409,
        
        ODISPID_FOLDER_RESULTTEXT = 131410,
        
        ODISPID_FOLDER_PATH = 131411,
        
        /// <summary>
        /// ODISPID_PAGEBASE_TYPE is the DispId used by Page.Type.
        /// </summary>
        ODISPID_PAGEBASE_TYPE = 131424,
        
        ODISPID_NOTE_TEXT = 131440,
        
        /// <summary>
        /// ODISPID_PAGE_LAYERS is the DispId used by Page.Layers.
        /// </summary>
        ODISPID_PAGE_LAYERS = 196880,
        
        ODISPID_GLAYER_PLOTOBJS = 196896,
        
        ODISPID_GLAYER_GRAPHOBJS = 196897,
        
        ODISPID_DATARANGE_ADD = 196928,
        
        ODISPID_DATARANGE_SETDATA = 196929,
        
        ODISPID_DATARANGE_GETDATA = 196930,
        
        ODISPID_DATARANGE_ADD_SIMPLE = 196931,
        
        ODISPID_DATARANGE_ADD_MATRIX = 196932,
        
        /// <summary>
        /// The DATAOBJECT identifiers are consecutive, from 197120 to 197124.
        /// </summary>
        ODISPID_DATAOBJECT_TYPE = 197120,
        
        ODISPID_DATAOBJECT_DISPLAYFORMAT = 197121,
        
        ODISPID_DATAOBJECT_DIGITMODE = 197122,
        
        ODISPID_DATAOBJECT_DIGITS = 197123,
        
        ODISPID_DATAOBJECT_DATAFORMAT = 197124,
        
        /// <summary>
        /// Column identifiers fall in two ranges: 197632 and 197634 here, and 262528 to 262538
        /// further down. The COLUMN prefix alone does not show which range a member belongs to.
        /// </summary>
        ODISPID_COLUMN_GET_EVENSAMPLING = 197632,
        
        ODISPID_COLUMN_ROWS = 197634,
        
        ODISPID_PAGEWKS_ADD = 262416,
        
        ODISPID_PAGEGR_ADD = 262432,
        
        ODISPID_PAGEMATRIX_ADD = 262448,
        
        ODISPID_PAGELAYOUT_ADD = 262464,
        
        ODISPID_PAGENOTE_ADD = 262480,
        
        ODISPID_WKS_LABELS = 262489,
        
        ODISPID_WKS_DATARANGE = 262496,
        
        ODISPID_WKS_COLUMNS = 262497,
        
        ODISPID_WKS_COPY = 262499,
        
        ODISPID_WKS_ISLABELSHOWN = 262500,
        
        ODISPID_WKS_SETDATA = 262501,
        
        ODISPID_WKS_GETDATA = 262502,
        
        ODISPID_WKS_USERDEFLABEL = 262504,
        
        ODISPID_MLAYER_MATOBJS = 262513,
        
        ODISPID_MLAYER_NUM_MOBJTS = 262514,
        
        ODISPID_MLAYER_DATARANGE = 262515,
        
        ODISPID_COLUMN_GETINFO = 262528,
        
        ODISPID_COLUMN_TYPE = 262529,
        
        ODISPID_COLUMN_COMMENTS = 262530,
        
        ODISPID_COLUMN_UNITS = 262531,
        
        ODISPID_COLUMN_PARAMETER = 262532,
        
        ODISPID_COLUMN_SETDATA = 262534,
        
        ODISPID_COLUMN_GETDATA = 262535,
        
        ODISPID_COLUMN_UDL = 262537,
        
        ODISPID_COLUMN_EVENSAMPLING = 262538,
        
        ODISPID_MOBJ_DATARANGE = 262544,
        
        ODISPID_MOBJ_COPY = 262545,
        
        ODISPID_MOBJ_GETBITMAP = 262546,
        
        ODISPID_MOBJ_HAS_BITMAP = 262547,
        
        ODISPID_MOBJ_SETDATA = 262548,
        
        ODISPID_MOBJ_GETDATA = 262549,
        
        ODISPID_MOBJ_COLORMAP = 262550,
        
        ODISPID_MOBJ_VIEWIMAGE = 262551,
        
        ODISPID_MOBJ_VIEWIMAGEOPTIONS = 262552,
        
        ODISPID_PLOTOBJECT_COLORMAP = 262576,
        
        ODISPID_PAGEGRAPH_GETPICTURE = 262656,
        
        ODISPID_PAGELAYOUT_GETPICTURE = 262657,
        
        ODISPID_GRAPHPAGE_BASECOLOR = 262661,
        
        ODISPID_GRAPHPAGE_GRADCOLOR = 262662,
        
        ODISPID_GRAPHPAGE_GRADCNTRL = 262663,
        
        ODISPID_GRAPHPAGE_UNITS = 262664,
        
        ODISPID_GRAPHPAGE_WIDTH = 262665,
        
        ODISPID_GRAPHPAGE_HEIGHT = 262666,
        
        ODISPID_GRAPHPAGE_SHOWDATA = 262667,
        
        ODISPID_GRAPHPAGE_SHOWLABELS = 262668,
        
        ODISPID_GRAPHPAGE_PAGEVIEWMODE = 262669,
        
        ODISPID_GRAPHPAGE_PRINTINGPRINTERNAME = 262670,
        
        ODISPID_GRAPHPAGE_PRINTINGDPI = 262671,
        
        ODISPID_GRAPHPAGE_PRINTINGNUMBEROFCOPIES = 262672,
        
        ODISPID_GRAPHPAGE_PRINTINGPAPERSOURCE = 262673,
        
        ODISPID_GRAPHPAGE_EXPORTAUTO = 262674,
        
        ODISPID_GRAPHPAGE_EXPORTRATIO = 262675,
        
        ODISPID_GRAPHPAGE_EXPORTMARGIN = 262676,
        
        ODISPID_GRAPHPAGE_EXPORTCLIP = 262677,
        
        ODISPID_GRAPHPAGE_EXPORTADVANCED = 262678,
        
        ODISPID_GRAPHPAGE_EXPORTCHANGERESOLUTION = 262679,
        
        ODISPID_GRAPHPAGE_EXPORTRESOLUTION = 262680,
        
        ODISPID_GRAPHPAGE_LEGENDSFULLNAME = 262681,
        
        ODISPID_GRAPHPAGE_LEGENDSAUTOUPDATE = 262682,
        
        ODISPID_GRAPHPAGE_LEGENDSMULTILAYER = 262683,
        
        ODISPID_GRAPHPAGE_LEGENDSINDICATEACTIVE = 262684,
        
        ODISPID_GRAPHPAGE_LEGENDSSYMBOLWIDTH = 262685,
        
        ODISPID_DATASHEET_NUM_COLS = 262689,
        
        ODISPID_DATASHEET_NUM_ROWS = 262690,
        
        ODISPID_DATASHEET_CLEARDATA = 262691,
        
        /// <summary>
        /// The GRAPHOBJECT property identifiers are consecutive, from 262704 to 262713.
        /// </summary>
        ODISPID_GRAPHOBJECT_TEXT = 262704,
        
        ODISPID_GRAPHOBJECT_LEFT = 262705,
        
        ODISPID_GRAPHOBJECT_TOP = 262706,
        
        ODISPID_GRAPHOBJECT_WIDTH = 262707,
        
        ODISPID_GRAPHOBJECT_HEIGHT = 262708,
        
        ODISPID_GRAPHOBJECT_X = 262709,
        
        ODISPID_GRAPHOBJECT_Y = 262710,
        
        ODISPID_GRAPHOBJECT_DX = 262711,
        
        ODISPID_GRAPHOBJECT_DY = 262712,
        
        ODISPID_GRAPHOBJECT_OBJECTTYPE = 262713,
        
        /// <summary>
        /// ODISPIDS keeps the default int underlying type, and every value, up to this largest one,
        /// fits well within that range.
        /// </summary>
        ODISPID_GRAPHOBJECTS_ADD = 262720,
    }
    
    /// <summary>
    /// Page kind codes from 0 to 6, with OPT_NONE as the zero default.
    /// </summary>
    public enum PAGETYPES {
        OPT_NONE = 0,
        
        OPT_MATRIX = 1,
        
        OPT_WORKSHEET = 2,
        
        OPT_GRAPH = 3,
        
        OPT_LAYOUT = 4,
        
        OPT_NOTES = 5,
        
        OPT_EXTERNAL = 6,
    }
    
    /// <summary>
    /// View modes numbered 0 through 3, so default(PAGEVIEWMODE) is PAGEVIEWMODE_PREVIEW.
    /// </summary>
    public enum PAGEVIEWMODE {
        PAGEVIEWMODE_PREVIEW = 0,
        
        PAGEVIEWMODE_PAGE = 1,
        
        PAGEVIEWMODE_WINDOW = 2,
        
        PAGEVIEWMODE_DRAFT = 3,
    }
    
    /// <summary>
    /// IDM_PLOT_UNKNOWN (230) is declared first but is not the smallest value. No member is 0, so
    /// default(PLOTTYPES) is an unnamed value and its ToString gives "0". Enum.GetValues sorts by
    /// value, so it lists IDM_PLOT_LINE (200) first and IDM_PLOT_XYZ_TERNARY (245) last, not in
    /// declaration order.
    /// </summary>
    public enum PLOTTYPES {
        
        IDM_PLOT_UNKNOWN = 230,
        
        IDM_PLOT_LINE = 200,
        
        IDM_PLOT_SCATTER = 201,
        
        IDM_PLOT_LINESYMB = 202,
        
        IDM_PLOT_COLUMN = 203,
        
        IDM_PLOT_AREA = 204,
        
        IDM_PLOT_HILOCLOSE = 205,
        
        IDM_PLOT_BOX = 206,
        
        IDM_PLOT_CONTOUR = 226,
        
        IDM_PLOT_3D_SCATTER = 240,
        
        IDM_PLOT_3D_SURFACE = 242,
        
        IDM_PLOT_XYZ_CONTOUR = 243,
        
        IDM_PLOT_XYZ_TERNARY = 245,
    }
    
    /// <summary>
    /// ComImport with a Guid means managed code never implements this type. An instance is obtained
    /// by casting a COM object, which the runtime checks by querying for this Guid. FDual marks the
    /// interface as callable both through its vtable and through IDispatch with the DispIds below.
    /// </summary>
    [ComImport()]
    [Guid("9AC8BE62-5095-4FB2-9163-7A155724E802")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface OriginBase {
        
        /// <summary>
        /// Read-only. The COM object returns its application interface as an interface pointer,
        /// which the runtime wraps in a runtime callable wrapper.
        /// </summary>
        [DispId(272)]
        IOApplication Application {
            [DispId(272)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Typed object and marshaled as IDispatch, so callers must cast the result to the
        /// interface they expect. The cast throws at run time if the COM object does not support
        /// that interface.
        /// </summary>
        [DispId(273)]
        object Parent {
            [DispId(273)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// Derives from OriginBase but repeats Application and Parent with new as its first two
    /// members, as COM interop needs for imported interfaces, so their slots come before the ones
    /// added here. Removing or reordering them shifts every later slot and routes early-bound calls
    /// to the wrong method.
    /// </summary>
    [ComImport()]
    [Guid("634E15B4-A653-4255-892B-E57E9A3CB7A7")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface OriginObject : Origin.OriginBase {
        
        [DispId(272)]
        new IOApplication Application {
            [DispId(272)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(273)]
        new object Parent {
            [DispId(273)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Name and LongName travel as BSTRs. The In attribute on each setter parameter marshals
        /// the string into the call only.
        /// </summary>
        [DispId(65840)]
        string Name {
            [DispId(65840)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65840)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(65841)]
        string LongName {
            [DispId(65841)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65841)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Destroy returns an int status from the COM side. No enum in this file describes its
        /// values.
        /// </summary>
        [DispId(65842)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Destroy();
        
        /// <summary>
        /// Show is typed int, not bool, in both getter and setter, so the number passes through as
        /// given.
        /// </summary>
        [DispId(65843)]
        int Show {
            [DispId(65843)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65843)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        [DispId(65844)]
        int Index {
            [DispId(65844)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65844)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Read-only and marshaled as a VARIANT (UnmanagedType.Struct on object). The runtime
        /// converts whatever the COM side returns into a managed object, whose actual type callers
        /// must check.
        /// </summary>
        [DispId(65845)]
        object BinaryStorageNames {
            [DispId(65845)]
            [return: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Name goes out as a BSTR. format is marked Optional and sent as a VARIANT. The result is
        /// converted from a VARIANT, so its managed type depends on what the COM object returns.
        /// </summary>
        [DispId(65846)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetBinaryStorageData([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object format);
        
        /// <summary>
        /// values is sent as a VARIANT, so the signature accepts any managed value the interop
        /// marshaler can convert, including arrays, which become SAFEARRAYs.
        /// </summary>
        [DispId(65847)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetBinaryStorageData([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.Struct)] object values);
        
        /// <summary>
        /// Theme is exchanged as a TreeNode interface pointer in both directions.
        /// </summary>
        [DispId(65848)]
        TreeNode Theme {
            [DispId(65848)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65848)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Interface)]
            set;
        }
        
        /// <summary>
        /// GetMetaData is declared before SetMetaData although its DispId (65851) is higher. The
        /// vtable follows declaration order, so the two must stay in this order for early-bound
        /// calls to reach the right method.
        /// </summary>
        [DispId(65851)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetMetaData([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] bool bVisibleToUser);
        
        /// <summary>
        /// Takes the xml text first and the Name second, both as BSTRs, and returns a bool result
        /// from the COM side.
        /// </summary>
        [DispId(65850)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool SetMetaData([In()] [MarshalAs(UnmanagedType.BStr)] string xml, [In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] bool bVisibleToUser);
        
        /// <summary>
        /// Sends LabTalkStr as a BSTR for the COM object to run and returns its int result.
        /// </summary>
        [DispId(65852)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Execute([In()] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);
        
        /// <summary>
        /// Takes no arguments and returns a bool from the COM side.
        /// </summary>
        [DispId(65853)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Activate();
    }
    
    /// <summary>
    /// Page is declared to extend PageBase. It restates every member from Application to Activate,
    /// in the same order and with the same DispIds as OriginObject, before adding Type and Layers,
    /// so the shared members take the same leading slots as in OriginObject.
    /// </summary>
    [ComImport()]
    [Guid("1A0C0574-57A8-4822-A20A-BE0A532580E8")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface Page : Origin.PageBase {
        
        [DispId(272)]
        new IOApplication Application {
            [DispId(272)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(273)]
        new object Parent {
            [DispId(273)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Redeclared with new semantics implied by the interop layout; the DispId 65840 and BSTR
        /// marshaling match OriginObject.Name, so either interface reads and writes the same
        /// property.
        /// </summary>
        [DispId(65840)]
        string Name {
            [DispId(65840)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65840)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(65841)]
        string LongName {
            [DispId(65841)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65841)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(65842)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Destroy();
        
        [DispId(65843)]
        int Show {
            [DispId(65843)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65843)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        [DispId(65844)]
        int Index {
            [DispId(65844)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65844)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        [DispId(65845)]
        object BinaryStorageNames {
            [DispId(65845)]
            [return: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(65846)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        object GetBinaryStorageData([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object format);
        
        [DispId(65847)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetBinaryStorageData([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] [MarshalAs(UnmanagedType.Struct)] object values);
        
        [DispId(65848)]
        TreeNode Theme {
            [DispId(65848)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(65848)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Interface)]
            set;
        }
        
        [DispId(65851)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetMetaData([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] bool bVisibleToUser);
        
        [DispId(65850)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool SetMetaData([In()] [MarshalAs(UnmanagedType.BStr)] string xml, [In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] bool bVisibleToUser);
        
        /// <summary>
        /// Same DispId 65852 as OriginObject.Execute, so a late-bound call by DispId reaches the
        /// same COM method through either interface.
        /// </summary>
        [DispId(65852)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Execute([In()] [MarshalAs(UnmanagedType.BStr)] string LabTalkStr);
        
        [DispId(65853)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Activate();
        
        /// <summary>
        /// Read-only int carrying the DispId listed as ODISPID_PAGEBASE_TYPE. The signature does
        /// not use PAGETYPES, so any mapping onto that enum is left to the caller.
        /// </summary>
        [DispId(131424)]
        int Type {
            [DispId(131424)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The last slot in Page, after Type. Adding a member above it would shift this slot. It
        /// returns a Layers collection interface and has no setter.
        /// </summary>
        [DispId(196880)]
        Layers Layers {
            [DispId(196880)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
}
