/*
 * Declares a managed wrapper for a registered COM control, so that C# code can create it and call
 * it like an ordinary class while every member runs inside the native component. No member has a
 * managed body: each method, property accessor and event is extern with a runtime-supplied
 * implementation. Argument conversion (BSTR strings, VARIANT objects, interface pointers) and
 * event hookup are therefore done by the interop layer. Members with a DispId form the automation
 * surface, and the members without one come from the layout, plate, entity and property interfaces
 * the class also lists. Several groups of calls carry no handle or index, so they depend on state
 * the component keeps between calls.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace CADXLib
{
    /// <summary>
    /// ComImport with this Guid means that `new CadXClass()` asks COM to create the object
    /// registered under that CLSID, so changing the Guid points creation at a different
    /// registration. ClassInterfaceType.None stops the runtime from building an automatic class
    /// interface, so COM clients see only the listed interfaces. ComSourceInterfaces names the
    /// outgoing event interface, and its doubled `\0` ends that list. The TypeLibType flags mark
    /// the class as creatable and as a control.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("B642F377-218D-11D2-AFBC-0060976A10C1")]
    [ComSourceInterfaces("CADXLib._DCadXEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImport]
    public class CadXClass : _DCadX, CadX, _DCadXEvents_Event, ICadXLayout, ICadXPlate, ICadXDBentity, ICadXGraphProp, ICadXArrowAnnProp, ICadXTextProp, ICadXDimProp
    {
        // Methods
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDatabaseStatus();
        /// <summary>
        /// designName crosses as a BSTR, and sync is a short flag whose accepted values are decided
        /// by the component. As with most members here, the result is a plain short rather than an
        /// exception, so callers must check it themselves.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short OpenDesign([MarshalAs(UnmanagedType.BStr)] string designName, short sync);
        /// <summary>
        /// Takes no arguments, so what gets plotted and how depends entirely on what the component
        /// holds at the time, such as the style set through SetPlottingStyle.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short PlotDesign();
        /// <summary>
        /// Returns void, so unlike most setters in this class it reports nothing back. Its
        /// counterpart GetPlottingStyle at DispId 5 returns the BSTR directly instead of through a
        /// ref parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        public virtual extern void SetPlottingStyle([MarshalAs(UnmanagedType.BStr)] string plotStyle);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetPlottingStyle();
        /// <summary>
        /// codevalue is a ref double, so C# requires it to be assigned before the call, and the
        /// component's value replaces it afterwards. GetNumericCode4Param (0x2e) adds up to four
        /// optional arguments, and ReturnNumericCode4Param (0x43) gives the number as the result
        /// instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        public virtual extern short GetNumericCode([MarshalAs(UnmanagedType.BStr)] string codeName, ref double codevalue);
        /// <summary>
        /// codevalue is a ref BSTR, so the caller's string is sent in and whatever the component
        /// writes replaces it. A null or stale value passed in may therefore come back unchanged if
        /// the call does nothing.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetTextCode([MarshalAs(UnmanagedType.BStr)] string codeName, [MarshalAs(UnmanagedType.BStr)] ref string codevalue);
        /// <summary>
        /// enabled is a short rather than a bool, as in SetOverlay and ShowToolControlBar, so the
        /// values the component accepts are whatever short it tests for, not C#'s true and false.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        public virtual extern short SetOverlayClass(int overlayClassID, short enabled);
        /// <summary>
        /// The unit comes back through the ref short while the result carries the status.
        /// ReturnWorkSpaceUnits at 0x4e has no ref parameter and returns a short directly.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetWorkSpaceUnits(ref short unit);
        /// <summary>
        /// Same shape as GetWorkSpaceUnits, with an int written through the ref parameter.
        /// ReturnDesignType at 0x47 returns the int itself, so that variant leaves no separate
        /// status value to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        public virtual extern short GetDesignType(ref int designType);
        /// <summary>
        /// Takes no design argument, so it acts on whatever design the component currently has
        /// open, as opened through OpenDesign or OpenDesignWithTuning.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11)]
        public virtual extern short CloseDesign();
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetCodeForManufacturing();
        /// <summary>
        /// A ref BSTR output, paired with ReturnDesignName at 0x48, which returns the string as the
        /// result.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDesignName([MarshalAs(UnmanagedType.BStr)] ref string designName);
        /// <summary>
        /// This member and the four after it form three setting pairs (dialog at save, thumbnail,
        /// design save). Each setter returns void and takes a short, and each getter returns that
        /// short with no ref parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        public virtual extern void SetDatabaseDialogAtSave(short val);
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDatabaseDialogAtSave();
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetDatabaseSaveThumbnail(short val);
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDatabaseSaveThumbnail();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(18)]
        public virtual extern void SetDatabaseDesignSave(short val);
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDatabaseDesignSave();
        /// <summary>
        /// Returns the BSTR directly rather than through a ref parameter. The board is set through
        /// SetBoardByCode (0x26) or SetBoardByData (0x27).
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetBoardCode();
        /// <summary>
        /// Grain direction, print side and unit (DispIds 21 to 26) follow the same pattern: a
        /// getter returning a short and a void setter taking one. The meaning of each short value
        /// is defined by the component, not here.
        /// </summary>
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetGrainDirection();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(22)]
        public virtual extern void SetGrainDirection(short val);
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetPrintSide();
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetPrintSide(short val);
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetUnit();
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetUnit(short val);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(27)]
        public virtual extern short VerifySW(int encryptVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(28)]
        public virtual extern short InitSW(ref int randVal);
        /// <summary>
        /// The DispIds switch from decimal to hexadecimal here without a gap: 0x1d is 29, following
        /// 28, and 0x1f is 31, following DisconnectCADdb's 30. All three connection arguments cross
        /// as BSTRs.
        /// </summary>
        [DispId(0x1d)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short ConnectCADdb([MarshalAs(UnmanagedType.BStr)] string dataSource, [MarshalAs(UnmanagedType.BStr)] string user, [MarshalAs(UnmanagedType.BStr)] string password);
        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short DisconnectCADdb();
        /// <summary>
        /// Writes its message through the ref BSTR. ICadXPlate declares a method with the same
        /// signature, which is why that one is implemented explicitly further down.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1f)]
        public virtual extern short GetErrorString([MarshalAs(UnmanagedType.BStr)] ref string errMessage);
        /// <summary>
        /// useDialog is a short flag. EndStandard at DispId 40 and RebuildDesign at 0x2b take or
        /// omit the same kind of argument, and none of them passes a design name, so they act on
        /// the component's current state.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x20)]
        public virtual extern short RunStandard(short useDialog);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x21)]
        public virtual extern short SetStyleWorkspace([MarshalAs(UnmanagedType.BStr)] string workspace);
        /// <summary>
        /// Sets a named text variable by value. GetTextVariable (0x23) reads it back through a ref
        /// BSTR, and ReturnTextVariable (0x45) returns it as the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x22)]
        public virtual extern short SetTextVariable([MarshalAs(UnmanagedType.BStr)] string varName, [MarshalAs(UnmanagedType.BStr)] string Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x23)]
        public virtual extern short GetTextVariable([MarshalAs(UnmanagedType.BStr)] string varName, [MarshalAs(UnmanagedType.BStr)] ref string Value);
        /// <summary>
        /// Numeric twin of SetTextVariable. GetNumericVariable needs its ref double assigned before
        /// the call, and ReturnNumericVariable (70) returns the double directly.
        /// </summary>
        [DispId(0x24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName, double Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x25)]
        public virtual extern short GetNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName, ref double Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x26)]
        public virtual extern short SetBoardByCode([MarshalAs(UnmanagedType.BStr)] string boardCode);
        /// <summary>
        /// All eleven arguments are positional, with codes and descriptions as BSTRs and measures
        /// as doubles. The call only lines up if they are passed in exactly this order, for example
        /// caliper before insideLoss before outsideGain.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x27)]
        public virtual extern short SetBoardByData([MarshalAs(UnmanagedType.BStr)] string boardCode, [MarshalAs(UnmanagedType.BStr)] string boardDesc, double caliper, double insideLoss, double outsideGain, double roundingValue, [MarshalAs(UnmanagedType.BStr)] string flute, [MarshalAs(UnmanagedType.BStr)]  string testCode, double testValue, double basisWeight, double basisCost);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(40)]
        public virtual extern short EndStandard();
        /// <summary>
        /// overWrite is a short flag, and fileName is a BSTR path that the component resolves.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x29)]
        public virtual extern short SaveDesign([MarshalAs(UnmanagedType.BStr)] string fileName, short overWrite);
        /// <summary>
        /// outputName and sampleType are the same pair that GetOutputDefExt (0x4b) takes, so the
        /// same two values give both the output and its default extension.
        /// </summary>
        [DispId(0x2a)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short OutputDesign([MarshalAs(UnmanagedType.BStr)] string outputName, short sampleType, [MarshalAs(UnmanagedType.BStr)] string outputFile);
        [DispId(0x2b)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short RebuildDesign(short useDialog);
        /// <summary>
        /// Defines a variable by name and value. DefineExtNumericVariable, next at 0x2d, does the
        /// same for doubles.
        /// </summary>
        [DispId(0x2c)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short DefineExtTextVariable([MarshalAs(UnmanagedType.BStr)] string varName, [MarshalAs(UnmanagedType.BStr)] string varValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2d)]
        public virtual extern short DefineExtNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName, double varValue);
        /// <summary>
        /// Each optional param is marshalled as a VARIANT. An omitted one is sent as Type.Missing,
        /// which COM receives as a missing argument, so between zero and four extra values can be
        /// passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2e)]
        public virtual extern short GetNumericCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, ref double codevalue, [Optional, MarshalAs(UnmanagedType.Struct)] object param1, [Optional, MarshalAs(UnmanagedType.Struct)]  object param2, [Optional, MarshalAs(UnmanagedType.Struct)] object param3, [Optional, MarshalAs(UnmanagedType.Struct)] object param4);
        [DispId(0x2f)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetTextCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, [MarshalAs(UnmanagedType.BStr)] ref string codevalue, [Optional, MarshalAs(UnmanagedType.Struct)] object param1, [Optional, MarshalAs(UnmanagedType.Struct)] object param2, [Optional, MarshalAs(UnmanagedType.Struct)] object param3, [Optional, MarshalAs(UnmanagedType.Struct)]  object param4);
        /// <summary>
        /// DefaultParameterValue(true) means a caller that leaves out includeAll sends true. The
        /// printitem variant at 0x31 works the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x30)]
        public virtual extern short SetCodeForEmbDesign(int designNumber, [Optional, DefaultParameterValue(true)]  bool includeAll);
        [DispId(0x31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetCodeForPrintitem(int printitemNumber, [Optional, DefaultParameterValue(true)] bool includeAll);
        /// <summary>
        /// DispId 50 is 0x32, so the numbering is unbroken. The view rectangle is given as four
        /// ints in left, top, right, bottom order.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetViewMode(int viewMode, int left, int top, int right, int bottom);
        /// <summary>
        /// A ref BSTR output. ReturnCadVersion at 0x49 returns the string itself.
        /// </summary>
        [DispId(0x33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetCADVersion([MarshalAs(UnmanagedType.BStr)] ref string version);
        /// <summary>
        /// Returns a COM interface pointer that the runtime wraps for managed use. The class also
        /// lists ICadXDBentity among its own interfaces, and PlateMaking and Layout follow the same
        /// pattern.
        /// </summary>
        [DispId(0x34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ICadXDBentity DBEntity();
        [DispId(0x35)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ICadXPlate PlateMaking();
        [DispId(0x36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short ShowToolControlBar(int controlbarId, short enabled);
        /// <summary>
        /// Returns an IDispatch object. StartTool's optional toolProperties is a VARIANT, so an
        /// IDispatch object such as this one can be carried in it, and omitting it sends
        /// Type.Missing.
        /// </summary>
        [DispId(0x37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetToolProperties(int toolId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x38)]
        public virtual extern short StartTool(int toolId, [Optional, MarshalAs(UnmanagedType.Struct)] object toolProperties);
        /// <summary>
        /// Overlay items are addressed by a type and an id. GetNumOverlayItems gives the count for
        /// a type, and GetOverlayItemName gives the name for a type and id; the Return versions at
        /// 0x4c and 0x4d give the same kinds of values as results.
        /// </summary>
        [DispId(0x39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetOverlay(int overlayItemType, int overlayItemId, short enabled);
        [DispId(0x3a)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetNumOverlayItems(int itemType, ref int numItems);
        [DispId(0x3b)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetOverlayItemName(int itemType, int itemId, [MarshalAs(UnmanagedType.BStr)] ref string itemName);
        /// <summary>
        /// DispId 60 is 0x3c. width and height are shorts, so values above 32767 cannot be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(60)]
        public virtual extern short GetGenericDocPlot([MarshalAs(UnmanagedType.BStr)] string StandardName, [MarshalAs(UnmanagedType.BStr)] string outputFile, short OutputType, short width, short height);
        /// <summary>
        /// The last five arguments are optional VARIANTs, so any of them can be left out and is
        /// then sent as Type.Missing. width and height are shorts, as in GetGenericDocPlot.
        /// </summary>
        [DispId(0x3d)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SaveAsBitmap(short format, [MarshalAs(UnmanagedType.BStr)] string fileName, short width, short height, [Optional, MarshalAs(UnmanagedType.Struct)] object border, [Optional, MarshalAs(UnmanagedType.Struct)] object side, [MarshalAs(UnmanagedType.Struct), Optional] object grain, [MarshalAs(UnmanagedType.Struct), Optional] object shrinkoption, [Optional, MarshalAs(UnmanagedType.Struct)] object quality);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3e)]
        public virtual extern short SaveAs3DVRML([MarshalAs(UnmanagedType.BStr)] string fileName);
        /// <summary>
        /// Two optional VARIANT arguments follow the name, and omitted ones are sent as
        /// Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3f)]
        public virtual extern short AddPrintitem([MarshalAs(UnmanagedType.BStr)] string Name, [MarshalAs(UnmanagedType.Struct), Optional] object p1, [Optional, MarshalAs(UnmanagedType.Struct)] object p2);
        /// <summary>
        /// Passes a single command string to the component, which interprets it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x40)]
        public virtual extern short DoCommand([MarshalAs(UnmanagedType.BStr)] string command);
        [DispId(0x41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SaveAsRevision([MarshalAs(UnmanagedType.BStr)] string p_Authorization, [MarshalAs(UnmanagedType.BStr)] string p_Description);
        /// <summary>
        /// Gives the text as the result instead of through a ref parameter, so this variant has no
        /// status short. It takes the same four optional VARIANTs as GetTextCode4Param.
        /// </summary>
        [DispId(0x42)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string ReturnTextCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, [MarshalAs(UnmanagedType.Struct), Optional] object param1, [MarshalAs(UnmanagedType.Struct), Optional] object param2, [MarshalAs(UnmanagedType.Struct), Optional] object param3, [Optional, MarshalAs(UnmanagedType.Struct)] object param4);
        [DispId(0x43)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double ReturnNumericCode4Param([MarshalAs(UnmanagedType.BStr)] string codeName, [MarshalAs(UnmanagedType.Struct), Optional] object param1, [Optional, MarshalAs(UnmanagedType.Struct)] object param2, [MarshalAs(UnmanagedType.Struct), Optional] object param3, [MarshalAs(UnmanagedType.Struct), Optional] object param4);
        /// <summary>
        /// Public implementation of the automation member. ICadXLayout has its own
        /// ReturnErrorString, which is implemented explicitly below so that the two stay separate.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x44)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ReturnErrorString();
        [DispId(0x45)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string ReturnTextVariable([MarshalAs(UnmanagedType.BStr)] string varName);
        [DispId(70)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double ReturnNumericVariable([MarshalAs(UnmanagedType.BStr)] string varName);
        [DispId(0x47)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int ReturnDesignType();
        [DispId(0x48)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ReturnDesignName();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x49)]
        public virtual extern string ReturnCadVersion();
        /// <summary>
        /// Same as OpenDesign, with an extra BSTR naming a tuning file.
        /// </summary>
        [DispId(0x4a)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short OpenDesignWithTuning([MarshalAs(UnmanagedType.BStr)] string designName, short sync, [MarshalAs(UnmanagedType.BStr)] string tuningFile);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4b)]
        public virtual extern string GetOutputDefExt([MarshalAs(UnmanagedType.BStr)] string outputName, short sampleType);
        [DispId(0x4c)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int ReturnNumOverlayItems(int itemType);
        [DispId(0x4d)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ReturnOverlayItemName(int itemType, int itemId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4e)]
        public virtual extern short ReturnWorkSpaceUnits();
        /// <summary>
        /// A void setter taking a short. GetInteractiveMode at DispId 80 (0x50) reads the value
        /// back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4f)]
        public virtual extern void SetInteractiveMode(short mode);
        [DispId(80)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetInteractiveMode();
        [DispId(0x51)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDesignRevision();
        [DispId(0x52)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetErrorMsg();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x53)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDesignNextRevName([MarshalAs(UnmanagedType.BStr)] string basenamePath);
        /// <summary>
        /// createAsNeeded is a short flag, not a bool.
        /// </summary>
        [DispId(0x54)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddProjectCode([MarshalAs(UnmanagedType.BStr)] string projectCode, short createAsNeeded);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x55)]
        public virtual extern short SetDesignRevision(short revision);
        /// <summary>
        /// Places a graphic file on a named printitem at x, y with the given dpi.
        /// RegisterBitmapSide at 0x5e takes the same first seven arguments and adds side, bMirror
        /// as an int, and bClip and bScaleToFit as bools.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x56)]
        public virtual extern short RegisterBitmap([MarshalAs(UnmanagedType.BStr)] string graphicFileName, [MarshalAs(UnmanagedType.BStr)] string printitemName, int clip, int orientation, double x, double y, double dpi);
        [DispId(0x57)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ICadXLayout Layout();
        /// <summary>
        /// Evaluates an expression and returns text. EvalNumericExpression at 0x59 returns a double
        /// instead, and neither one has a status short.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x58), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string EvalTextExpression([MarshalAs(UnmanagedType.BStr)] string expression);
        [DispId(0x59)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double EvalNumericExpression([MarshalAs(UnmanagedType.BStr)] string expression);
        /// <summary>
        /// DispId 90 is 0x5a. The A3D variants that follow take a source file name as well as the
        /// output name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(90)]
        public virtual extern short GenerateDefaultJPEGThumbnail([MarshalAs(UnmanagedType.BStr)] string outfilename);
        [DispId(0x5b)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short A3DGenerateDefaultJPEGThumbnail([MarshalAs(UnmanagedType.BStr)] string a3DFilename, [MarshalAs(UnmanagedType.BStr)] string outfilename);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5c)]
        public virtual extern short A3DGenerate3DVRML([MarshalAs(UnmanagedType.BStr)] string a3DFilename, [MarshalAs(UnmanagedType.BStr)] string outfilename);
        /// <summary>
        /// Fourteen positional arguments mixing shorts, bools and a float. The background colour is
        /// given as three shorts in red, green, blue order, so a swapped order changes the colour
        /// without any error.
        /// </summary>
        [DispId(0x5d)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SaveAs3DVRMLOpt([MarshalAs(UnmanagedType.BStr)] string fileName, short images, short creases, short units, short annimation, bool bIncGraphics, bool bIncCorrugations, bool bAutoOpen, bool bCompress, bool bBackgroundColor, short bgRed, short bgGreen, short bgBlue, float zoomfactor);
        [DispId(0x5e)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short RegisterBitmapSide([MarshalAs(UnmanagedType.BStr)] string graphicFileName, [MarshalAs(UnmanagedType.BStr)] string printitemName, int clip, int orientation, double x, double y, double dpi, int side, int bMirror, bool bClip, bool bScaleToFit);
        /// <summary>
        /// -552 is the standard OLE control DispId for showing an About box.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This is the first member with no DispId; the layout, plate and entity groups start here.
        /// Margins are passed in left, right, bottom, top order, which differs from GetTrimMargins'
        /// bottom, top, left, right.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetSheetSize(double width, double height, double lMargin, double rMargin, double bMargin, double tMargin);
        /// <summary>
        /// Returns an int rather than a status short. ReturnMaxColumnsPerSheet,
        /// ReturnMaxRowsPerSheet, Nest and PlaceOneupOnSheet all take an int includeNum.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AddOneup([MarshalAs(UnmanagedType.BStr)] string designName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int ReturnMaxColumnsPerSheet(int includeNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int ReturnMaxRowsPerSheet(int includeNum);
        /// <summary>
        /// Takes the rows and columns as ints, which can come from ReturnMaxRowsPerSheet and
        /// ReturnMaxColumnsPerSheet for the same includeNum.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short Nest(int includeNum, int piNum, int numRows, int numCols);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short PlaceOneupOnSheet(int includeNum, int piNum, double posX, double posY, double rotation, int justification);
        /// <summary>
        /// Both flags default to (short)1, so a call with no arguments sends 1 for vertical and 1
        /// for horizontal.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short ShrinkSheet([Optional, DefaultParameterValue((short)1)] short bShrinkVert, [Optional, DefaultParameterValue((short)1)] short bShrinkHorz);
        /// <summary>
        /// Returns void, so it gives no status.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ClearSheet();
        /// <summary>
        /// Explicit because the public ReturnErrorString has the same signature. A call through an
        /// ICadXLayout reference reaches this one, and a call on a CadXClass variable reaches the
        /// public one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string ICadXLayout.ReturnErrorString();
        /// <summary>
        /// Leaving out the optional arguments sends gutters of 0.0 and 0.0 and a bAlignBleed of 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetNestData(int nestType, [Optional, DefaultParameterValue(0.0)] double gutterX, [Optional, DefaultParameterValue(0.0)] double gutterY, [Optional, DefaultParameterValue((short)0)] short bAlignBleed);
        /// <summary>
        /// Writes a count through numDesigns. GetEmbDesignName, GetEmbDesignNumberUp and
        /// GetNumDesignPrintitems then take a designNumber, and the valid numbering range is
        /// decided by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetNumEmbDesigns(ref int numDesigns);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetEmbDesignName(int designNumber, [MarshalAs(UnmanagedType.BStr)] ref string designName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetEmbDesignNumberUp(int designNumber, ref int numberUp);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetNumDesignPrintitems(int designNumber, ref int numPrintitems);
        /// <summary>
        /// Addressed by a pair of numbers, design then printitem, as is GetPrintitemNumberUp.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetPrintitemName(int designNumber, int printitemNumber, [MarshalAs(UnmanagedType.BStr)] ref string printitemName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetPrintitemNumberUp(int designNumber, int printitemNumber, ref int numberUp);
        /// <summary>
        /// Writes the station count. GetStationPosition then takes one stationNumber and writes six
        /// values: designNumber, printitemNumber, x, y and rotation.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetNumStations(ref int numStations);
        /// <summary>
        /// All four ref doubles must be assigned before the call because of C#'s rules for ref
        /// arguments, and the component overwrites them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetTrimMargins(ref double bottom, ref double top, ref double left, ref double right);
        /// <summary>
        /// The out order here is length then width, while SetSheetSize takes width then height.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetSheetSize(ref double length, ref double width);
        /// <summary>
        /// Writes the item count through numItems. GetDesignLine has no index parameter, so which
        /// line it returns can only depend on scan state the component keeps from this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short InitDesignLineScan(int designNumber, int printitemNumber, int selectionType, ref int numItems);
        /// <summary>
        /// Ten ref outputs: geometry type, line type and four x, y points. Every local passed in
        /// must be assigned first, and its value after the call is whatever the component wrote.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetDesignLine(ref int geomType, ref int lineType, ref double x1, ref double y1, ref double x2, ref double y2, ref double x3, ref double y3, ref double x4, ref double y4);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetStationPosition(int stationNumber, ref int designNumber, ref int printitemNumber, ref double x, ref double y, ref double rotation);
        /// <summary>
        /// Explicit for the same reason as ICadXLayout.ReturnErrorString: the public GetErrorString
        /// already has this signature, so this one is reached only through an ICadXPlate reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern short ICadXPlate.GetErrorString([MarshalAs(UnmanagedType.BStr)] ref string errMessage);
        /// <summary>
        /// Same argument order as GetDesignLine, but passed by value, so a line read with
        /// GetDesignLine can be written back unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short PutDesignLine(int geomType, int lineType, double x1, double y1, double x2, double y2, double x3, double y3, double x4, double y4);
        /// <summary>
        /// The list methods have no list handle, so InitCoordinateList, AddCoordinate and
        /// UndoCoordinate all work on a single list held in the component. AddCoordinate returns
        /// void, while UndoCoordinate returns a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InitCoordinateList();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddCoordinate(double x, double y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short UndoCoordinate();
        /// <summary>
        /// Like InitDesignLineScan, it reports a count through numItems. It takes a double offset
        /// and no design number.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short InitBleedToolScan(int printitemNumber, double offset, ref int numItems);
        /// <summary>
        /// Both calls return void and take no handle, so the temporary design they open and close
        /// is held by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void NewTemporaryDesign();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CloseTemporaryDesign();
        /// <summary>
        /// AddCustomer, AddOwner, AddDesigner and AddSalesperson all take an id plus a publisherId.
        /// AddUserfield and AddCharacteristic take strings instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddCustomer(int customerId, int publisherId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddUserfield(int userfieldId, [MarshalAs(UnmanagedType.BStr)] string Value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddOwner(int ownerId, int publisherId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddDesigner(int designerId, int publisherId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddSalesperson(int salespersonId, int publisherId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short AddCharacteristic([MarshalAs(UnmanagedType.BStr)] string charCode, [MarshalAs(UnmanagedType.BStr)] string charDesc);
        /// <summary>
        /// Both arguments are shorts whose accepted values are defined by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SetCache(short cacheSetting, short cacheEntity);

        // Properties
        extern int ICadXArrowAnnProp.propId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// Each property-interface member is implemented explicitly, so propId and _propId exist
        /// separately for the arrow, text and dimension interfaces. They can only be read or set
        /// after casting to that interface.
        /// </summary>
        extern int ICadXArrowAnnProp._propId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXArrowAnnProp.printitemId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern string ICadXArrowAnnProp.overlayName { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// The text properties give position as int x and y. The dimension properties use doubles
        /// for font size and line thickness.
        /// </summary>
        extern int ICadXTextProp.propId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXTextProp.printitemId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXTextProp._propId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern string ICadXTextProp.overlayName { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXTextProp.cmykColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXTextProp.x { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXTextProp.y { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// Same propId, printitemId, overlayName and _propId set as the other two property
        /// interfaces, plus font, line, head and colour settings.
        /// </summary>
        extern int ICadXDimProp.propId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXDimProp.printitemId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern string ICadXDimProp.overlayName { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXDimProp._propId { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern string ICadXDimProp.fontName { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXDimProp.fontStyle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern double ICadXDimProp.fontSize { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern double ICadXDimProp.lineThickness { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXDimProp.headType { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        extern int ICadXDimProp.cmykColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        // Events
        public virtual extern event _DCadXEvents_DblClickEventHandler DblClick;
        /// <summary>
        /// Subscribing with += goes through the interop runtime to the source interface named in
        /// ComSourceInterfaces. Handlers run when the component raises the event, not from any code
        /// in this class.
        /// </summary>
        public virtual extern event _DCadXEvents_MouseDownEventHandler MouseDown;
        public virtual extern event _DCadXEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event _DCadXEvents_MouseUpEventHandler MouseUp;
        /// <summary>
        /// The events from here to RadiusDimAdded cover added annotations and dimensions. Their
        /// handler delegate types fix the arguments each one receives.
        /// </summary>
        public virtual extern event _DCadXEvents_TextAnnAddedEventHandler TextAnnAdded;
        public virtual extern event _DCadXEvents_ArrowAnnAddedEventHandler ArrowAnnAdded;
        public virtual extern event _DCadXEvents_DistDimAddedEventHandler DistDimAdded;
        public virtual extern event _DCadXEvents_AngleDimAddedEventHandler AngleDimAdded;
        public virtual extern event _DCadXEvents_RadiusDimAddedEventHandler RadiusDimAdded;
        public virtual extern event _DCadXEvents_GraphicImageAddedEventHandler GraphicImageAdded;
        public virtual extern event _DCadXEvents_ItemScaledEventHandler ItemScaled;
        /// <summary>
        /// Item events for selected, deleted, redone, moved, scaled and undone each have their own
        /// delegate type, so a handler for one cannot be attached to another.
        /// </summary>
        public virtual extern event _DCadXEvents_ItemSelectedEventHandler ItemSelected;
        public virtual extern event _DCadXEvents_ItemDeletedEventHandler ItemDeleted;
        public virtual extern event _DCadXEvents_ItemRedoneEventHandler ItemRedone;
        public virtual extern event _DCadXEvents_ItemMovedEventHandler ItemMoved;
        /// <summary>
        /// The view events (zoom, scale to fit, rotation) are separate events from the item events,
        /// each with its own delegate type.
        /// </summary>
        public virtual extern event _DCadXEvents_ZoomInEventHandler ZoomIn;
        public virtual extern event _DCadXEvents_ZoomOutEventHandler ZoomOut;
        public virtual extern event _DCadXEvents_ScaleToFitEventHandler ScaleToFit;
        public virtual extern event _DCadXEvents_RotateRight90EventHandler RotateRight90;
        public virtual extern event _DCadXEvents_RotateGenEventHandler RotateGen;
        public virtual extern event _DCadXEvents_ItemUndoneEventHandler ItemUndone;
    }
}
