/*
 * Declares a late-bound COM dispatch interface through which managed code drives an external CAD
 * server: opening, saving, plotting and exporting designs, reading codes and variables, setting
 * board data and overlays, and fetching sub-objects for database entities, plate making and
 * layout. Every call goes through IDispatch by DispId, so the DispId numbers tie each method to
 * the server, not the member order. Many members return a short and deliver outputs through ref
 * parameters, while the Return-prefixed members hand the value back directly and have no separate
 * result code. Strings travel as BSTRs and optional object arguments as VARIANTs. The interface
 * holds no state of its own and enforces no order of calls.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CADXLib
{
	/// <summary>
	/// The Guid must equal the server's dispinterface IID, because casting a COM object to this
	/// interface asks the object for that IID and fails with InvalidCastException if it is not
	/// supported. ComImport means no managed implementation exists; the runtime's callable wrapper
	/// supplies every member, and FHidden only hides the type from type-library browsers.
	/// </summary>
	[Guid("B642F375-218D-11D2-AFBC-0060976A10C1")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface _DCadX
	{
		/// <summary>
		/// Every member repeats the same PreserveSig and InternalCall flags, so the body comes from
		/// the runtime's COM wrapper and the caller receives the declared return type as the server
		/// sends it.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDatabaseStatus();

		/// <summary>
		/// The sync argument is a 16-bit integer, not a bool, so it is sent as that integer and the
		/// interface puts no range on it; OpenDesignWithTuning takes the same two arguments plus a
		/// tuning file name.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short OpenDesign([MarshalAs(UnmanagedType.BStr)] string designName, short sync);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short PlotDesign();

		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetPlottingStyle([MarshalAs(UnmanagedType.BStr)] string plotStyle);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetPlottingStyle();

		/// <summary>
		/// The ref double is sent to the server as well as read back, and C# requires it to be
		/// assigned before the call; with double v = 0, a call leaves the server's value in v and
		/// returns a separate short.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetNumericCode([MarshalAs(UnmanagedType.BStr)] string codeName, ref double codevalue);

		/// <summary>
		/// Because codevalue is a ref BSTR, the wrapper passes the current string in and replaces
		/// the managed string with whatever BSTR the server writes back; passing null sends a null
		/// BSTR.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetTextCode([MarshalAs(UnmanagedType.BStr)] string codeName, [MarshalAs(UnmanagedType.BStr)] ref string codevalue);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetOverlayClass(int overlayClassID, short enabled);

		/// <summary>
		/// ReturnWorkSpaceUnits covers the same data but returns the unit directly, with no short
		/// result beside it.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetWorkSpaceUnits(ref short unit);

		/// <summary>
		/// ReturnDesignType is the direct-return form; this one writes the type into designType and
		/// returns a short.
		/// </summary>
		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDesignType(ref int designType);

		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short CloseDesign();

		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetCodeForManufacturing();

		/// <summary>
		/// GetDesignName writes the name through a ref BSTR; ReturnDesignName gives the same kind
		/// of string as its return value.
		/// </summary>
		[DispId(13)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDesignName([MarshalAs(UnmanagedType.BStr)] ref string designName);

		/// <summary>
		/// The setters in this group return void, so the caller gets no result code from them; the
		/// paired getters return the short back.
		/// </summary>
		[DispId(14)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetDatabaseDialogAtSave(short val);

		[DispId(15)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDatabaseDialogAtSave();

		[DispId(16)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetDatabaseSaveThumbnail(short val);

		[DispId(17)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDatabaseSaveThumbnail();

		[DispId(18)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetDatabaseDesignSave(short val);

		[DispId(19)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDatabaseDesignSave();

		[DispId(20)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetBoardCode();

		[DispId(21)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetGrainDirection();

		[DispId(22)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetGrainDirection(short val);

		[DispId(23)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetPrintSide();

		[DispId(24)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetPrintSide(short val);

		[DispId(25)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetUnit();

		[DispId(26)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetUnit(short val);

		[DispId(27)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short VerifySW(int encryptVal);

		[DispId(28)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short InitSW(ref int randVal);

		/// <summary>
		/// All three arguments go to the server as BSTRs exactly as given; DisconnectCADdb takes no
		/// arguments.
		/// </summary>
		[DispId(29)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short ConnectCADdb([MarshalAs(UnmanagedType.BStr)] string dataSource, [MarshalAs(UnmanagedType.BStr)] string user, [MarshalAs(UnmanagedType.BStr)] string password);

		[DispId(30)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short DisconnectCADdb();

		/// <summary>
		/// Three members yield error text: this one through a ref BSTR with a short result,
		/// ReturnErrorString and GetErrorMsg as a direct string return.
		/// </summary>
		[DispId(31)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetErrorString([MarshalAs(UnmanagedType.BStr)] ref string errMessage);

		/// <summary>
		/// useDialog is a short, and the interface enforces no pairing with EndStandard; any order
		/// the server expects is not checked here.
		/// </summary>
		[DispId(32)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short RunStandard(short useDialog);

		[DispId(33)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetStyleWorkspace([MarshalAs(UnmanagedType.BStr)] string workspace);

		[DispId(34)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetTextVariable([MarshalAs(UnmanagedType.BStr)] string varName, [MarshalAs(UnmanagedType.BStr)] string Value);

		[DispId(35)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetTextVariable([MarshalAs(UnmanagedType.BStr)] string varName, [MarshalAs(UnmanagedType.BStr)] ref string Value);

		[DispId(36)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName, double Value);

		[DispId(37)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName, ref double Value);

		[DispId(38)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetBoardByCode([MarshalAs(UnmanagedType.BStr)] string boardCode);

		/// <summary>
		/// Dispatch passes these eleven arguments by position, so swapping two of the doubles, such
		/// as caliper and insideLoss, still compiles but sends each value into the other's slot.
		/// </summary>
		[DispId(39)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetBoardByData([MarshalAs(UnmanagedType.BStr)] string boardCode, [MarshalAs(UnmanagedType.BStr)] string boardDesc, double caliper, double insideLoss, double outsideGain, double roundingValue, [MarshalAs(UnmanagedType.BStr)] string flute, [MarshalAs(UnmanagedType.BStr)] string testCode, double testValue, double basisWeight, double basisCost);

		[DispId(40)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short EndStandard();

		/// <summary>
		/// overWrite is a short, not a bool, and is passed as a 16-bit integer.
		/// </summary>
		[DispId(41)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SaveDesign([MarshalAs(UnmanagedType.BStr)] string fileName, short overWrite);

		/// <summary>
		/// GetOutputDefExt takes the same outputName and sampleType pair and returns a string for
		/// it.
		/// </summary>
		[DispId(42)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short OutputDesign([MarshalAs(UnmanagedType.BStr)] string outputName, short sampleType, [MarshalAs(UnmanagedType.BStr)] string outputFile);

		[DispId(43)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short RebuildDesign(short useDialog);

		[DispId(44)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short DefineExtTextVariable([MarshalAs(UnmanagedType.BStr)] string varName, [MarshalAs(UnmanagedType.BStr)] string varValue);

		[DispId(45)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short DefineExtNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName, double varValue);

		/// <summary>
		/// Up to four extra VARIANT arguments may be omitted; C# fills each omitted one with
		/// Type.Missing, which reaches the server as a missing parameter. A call with ref v and a
		/// single argument 2 sends param1 as a 32-bit integer and leaves param2 to param4 missing.
		/// </summary>
		[DispId(46)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetNumericCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, ref double codevalue, [Optional][MarshalAs(UnmanagedType.Struct)] object param1, [Optional][MarshalAs(UnmanagedType.Struct)] object param2, [Optional][MarshalAs(UnmanagedType.Struct)] object param3, [Optional][MarshalAs(UnmanagedType.Struct)] object param4);

		/// <summary>
		/// Same optional-argument handling as GetNumericCode4Param, with the result written through
		/// a ref BSTR.
		/// </summary>
		[DispId(47)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetTextCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, [MarshalAs(UnmanagedType.BStr)] ref string codevalue, [Optional][MarshalAs(UnmanagedType.Struct)] object param1, [Optional][MarshalAs(UnmanagedType.Struct)] object param2, [Optional][MarshalAs(UnmanagedType.Struct)] object param3, [Optional][MarshalAs(UnmanagedType.Struct)] object param4);

		/// <summary>
		/// When includeAll is omitted the declared default true is sent; bool arguments travel as
		/// VARIANT_BOOL.
		/// </summary>
		[DispId(48)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetCodeForEmbDesign(int designNumber, [Optional][DefaultParameterValue(true)] bool includeAll);

		[DispId(49)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetCodeForPrintitem(int printitemNumber, [Optional][DefaultParameterValue(true)] bool includeAll);

		/// <summary>
		/// The four ints form a rectangle that is passed unchecked, so a left greater than right
		/// reaches the server as given.
		/// </summary>
		[DispId(50)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetViewMode(int viewMode, int left, int top, int right, int bottom);

		[DispId(51)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetCADVersion([MarshalAs(UnmanagedType.BStr)] ref string version);

		/// <summary>
		/// The returned pointer is wrapped in a runtime callable wrapper that holds a COM reference
		/// until it is collected or released with Marshal.ReleaseComObject.
		/// </summary>
		[DispId(52)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ICadXDBentity DBEntity();

		/// <summary>
		/// Returns its sub-object the same way as DBEntity, so the same reference lifetime applies.
		/// </summary>
		[DispId(53)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ICadXPlate PlateMaking();

		[DispId(54)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short ShowToolControlBar(int controlbarId, short enabled);

		/// <summary>
		/// The result comes back as an IDispatch object; its type fits the optional VARIANT
		/// argument that StartTool accepts.
		/// </summary>
		[DispId(55)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object GetToolProperties(int toolId);

		[DispId(56)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short StartTool(int toolId, [Optional][MarshalAs(UnmanagedType.Struct)] object toolProperties);

		/// <summary>
		/// Unlike SetOverlayClass, this addresses a single item by type and id, with enabled again
		/// passed as a short.
		/// </summary>
		[DispId(57)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetOverlay(int overlayItemType, int overlayItemId, short enabled);

		/// <summary>
		/// GetNumOverlayItems writes the count into numItems; ReturnNumOverlayItems returns it
		/// directly for the same itemType.
		/// </summary>
		[DispId(58)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetNumOverlayItems(int itemType, ref int numItems);

		[DispId(59)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetOverlayItemName(int itemType, int itemId, [MarshalAs(UnmanagedType.BStr)] ref string itemName);

		/// <summary>
		/// width and height are shorts, so no value above 32767 can be expressed.
		/// </summary>
		[DispId(60)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetGenericDocPlot([MarshalAs(UnmanagedType.BStr)] string StandardName, [MarshalAs(UnmanagedType.BStr)] string outputFile, short OutputType, short width, short height);

		/// <summary>
		/// The five trailing VARIANTs are positional; to set only quality, the caller must use a
		/// named argument or pass Type.Missing for border, side, grain and shrinkoption. width and
		/// height are limited to 32767 by their short type.
		/// </summary>
		[DispId(61)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SaveAsBitmap(short format, [MarshalAs(UnmanagedType.BStr)] string fileName, short width, short height, [Optional][MarshalAs(UnmanagedType.Struct)] object border, [Optional][MarshalAs(UnmanagedType.Struct)] object side, [Optional][MarshalAs(UnmanagedType.Struct)] object grain, [Optional][MarshalAs(UnmanagedType.Struct)] object shrinkoption, [Optional][MarshalAs(UnmanagedType.Struct)] object quality);

		[DispId(62)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SaveAs3DVRML([MarshalAs(UnmanagedType.BStr)] string fileName);

		/// <summary>
		/// p1 and p2 are optional VARIANTs; omitted ones are sent as missing parameters.
		/// </summary>
		[DispId(63)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short AddPrintitem([MarshalAs(UnmanagedType.BStr)] string Name, [Optional][MarshalAs(UnmanagedType.Struct)] object p1, [Optional][MarshalAs(UnmanagedType.Struct)] object p2);

		/// <summary>
		/// The command string is passed to the server unchanged as a BSTR.
		/// </summary>
		[DispId(64)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short DoCommand([MarshalAs(UnmanagedType.BStr)] string command);

		[DispId(65)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SaveAsRevision([MarshalAs(UnmanagedType.BStr)] string p_Authorization, [MarshalAs(UnmanagedType.BStr)] string p_Description);

		/// <summary>
		/// This direct-return form of GetTextCode4Param has no short result, so within this
		/// signature a failure cannot be told apart from a returned string.
		/// </summary>
		[DispId(66)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ReturnTextCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, [Optional][MarshalAs(UnmanagedType.Struct)] object param1, [Optional][MarshalAs(UnmanagedType.Struct)] object param2, [Optional][MarshalAs(UnmanagedType.Struct)] object param3, [Optional][MarshalAs(UnmanagedType.Struct)] object param4);

		/// <summary>
		/// Same as ReturnTextCode4Param but returning a double; the caller gets only the value.
		/// </summary>
		[DispId(67)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double ReturnNumericCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, [Optional][MarshalAs(UnmanagedType.Struct)] object param1, [Optional][MarshalAs(UnmanagedType.Struct)] object param2, [Optional][MarshalAs(UnmanagedType.Struct)] object param3, [Optional][MarshalAs(UnmanagedType.Struct)] object param4);

		[DispId(68)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ReturnErrorString();

		[DispId(69)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ReturnTextVariable([MarshalAs(UnmanagedType.BStr)] string varName);

		[DispId(70)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double ReturnNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName);

		[DispId(71)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		int ReturnDesignType();

		[DispId(72)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ReturnDesignName();

		[DispId(73)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ReturnCadVersion();

		/// <summary>
		/// Extends OpenDesign with a third BSTR naming a tuning file; the first two arguments are
		/// sent the same way.
		/// </summary>
		[DispId(74)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short OpenDesignWithTuning([MarshalAs(UnmanagedType.BStr)] string designName, short sync, [MarshalAs(UnmanagedType.BStr)] string tuningFile);

		[DispId(75)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetOutputDefExt([MarshalAs(UnmanagedType.BStr)] string outputName, short sampleType);

		[DispId(76)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		int ReturnNumOverlayItems(int itemType);

		[DispId(77)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ReturnOverlayItemName(int itemType, int itemId);

		[DispId(78)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short ReturnWorkSpaceUnits();

		/// <summary>
		/// mode is a short and the setter returns nothing; GetInteractiveMode reads the value back.
		/// </summary>
		[DispId(79)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void SetInteractiveMode(short mode);

		[DispId(80)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetInteractiveMode();

		/// <summary>
		/// The revision is a short both here and in SetDesignRevision, so values above 32767 cannot
		/// be read or written.
		/// </summary>
		[DispId(81)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GetDesignRevision();

		[DispId(82)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetErrorMsg();

		[DispId(83)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetDesignNextRevName([MarshalAs(UnmanagedType.BStr)] string basenamePath);

		/// <summary>
		/// createAsNeeded is a short, not a bool, and is passed as a 16-bit integer.
		/// </summary>
		[DispId(84)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short AddProjectCode([MarshalAs(UnmanagedType.BStr)] string projectCode, short createAsNeeded);

		[DispId(85)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SetDesignRevision(short revision);

		/// <summary>
		/// RegisterBitmapSide takes these same seven arguments in the same order and adds four more
		/// after them.
		/// </summary>
		[DispId(86)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short RegisterBitmap([MarshalAs(UnmanagedType.BStr)] string graphicFileName, [MarshalAs(UnmanagedType.BStr)] string printitemName, int clip, int orientation, double x, double y, double dpi);

		[DispId(87)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ICadXLayout Layout();

		/// <summary>
		/// The expression string is sent as a BSTR and the text result returned directly;
		/// EvalNumericExpression does the same with a double result.
		/// </summary>
		[DispId(88)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string EvalTextExpression([MarshalAs(UnmanagedType.BStr)] string expression);

		[DispId(89)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		double EvalNumericExpression([MarshalAs(UnmanagedType.BStr)] string expression);

		[DispId(90)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short GenerateDefaultJPEGThumbnail([MarshalAs(UnmanagedType.BStr)] string outfilename);

		/// <summary>
		/// Both A3D members take an input file name and an output file name as BSTRs, in that
		/// order.
		/// </summary>
		[DispId(91)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short A3DGenerateDefaultJPEGThumbnail([MarshalAs(UnmanagedType.BStr)] string a3DFilename, [MarshalAs(UnmanagedType.BStr)] string outfilename);

		[DispId(92)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short A3DGenerate3DVRML([MarshalAs(UnmanagedType.BStr)] string a3DFilename, [MarshalAs(UnmanagedType.BStr)] string outfilename);

		/// <summary>
		/// Fourteen positional arguments: the five bools go as VARIANT_BOOL, zoomfactor as a 4-byte
		/// float, and bgRed, bgGreen and bgBlue as shorts that the interface does not limit to any
		/// range.
		/// </summary>
		[DispId(93)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short SaveAs3DVRMLOpt([MarshalAs(UnmanagedType.BStr)] string fileName, short images, short creases, short units, short annimation, bool bIncGraphics, bool bIncCorrugations, bool bAutoOpen, bool bCompress, bool bBackgroundColor, short bgRed, short bgGreen, short bgBlue, float zoomfactor);

		/// <summary>
		/// bMirror is declared int while bClip and bScaleToFit are bool, so bMirror travels as a
		/// 32-bit integer and the other two as VARIANT_BOOL.
		/// </summary>
		[DispId(94)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		short RegisterBitmapSide([MarshalAs(UnmanagedType.BStr)] string graphicFileName, [MarshalAs(UnmanagedType.BStr)] string printitemName, int clip, int orientation, double x, double y, double dpi, int side, int bMirror, bool bClip, bool bScaleToFit);

		/// <summary>
		/// DispId -552 is the standard OLE DISPID_ABOUTBOX, the id that ActiveX containers use to
		/// show a control's about box.
		/// </summary>
		[DispId(-552)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void AboutBox();
	}
}
