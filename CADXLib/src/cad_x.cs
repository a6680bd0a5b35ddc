/*
 * Declares managed bindings for a set of COM automation objects so .NET code can create and call
 * them. Every interface here is dispatch-only, so each call goes through IDispatch and is
 * identified by the numeric dispatch id on the member. The classes marked creatable are
 * instantiated by the runtime from the GUID on their declaration when constructed with new. The
 * types chain by return type: CadXDefsClass yields a CadXDefaultsFolder, whose GetNext and Find
 * yield CadXDefFolderEntry objects, whose GetValues yields a CadXDefFolderValue, whose own GetNext
 * and Find yield CadXDefFolderValueEntry objects. CadXStandardClass and CadXIQMenuDataClass return
 * further objects as plain IDispatch that callers cast themselves, and no member has a managed
 * body.
 */
namespace CADXLib
{

    /// <summary>
    /// A property-only dispatch interface in which each get and set is a late-bound property call,
    /// addressed by the dispatch id shared by the property and both its accessors.
    /// DefaultMemberAttribute names _propId, the member carrying dispatch id 0. Callers that use
    /// the object itself as a value, such as late-bound or default-property syntax, therefore reach
    /// _propId rather than propId.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Reflection.DefaultMemberAttribute("_propId")]
    [global::System.Runtime.InteropServices.GuidAttribute("DA118761-EC9D-11D3-BA01-00105AABC44B")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface ICadXArrowAnnProp
    {
        /// <summary>
        /// The object receives dispatch id 1. The id on the property and on each accessor must
        /// agree, or the getter and setter would address different members of the COM object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        int propId { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(1)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(1)] set; }

        /// <summary>
        /// Dispatch id 0 is the standard id for an object's default value, which is why this member
        /// is the one named in DefaultMemberAttribute. Renaming it without updating that attribute
        /// would leave the default member pointing at a name that no longer exists.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)]
        int _propId { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(0)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(0)] set; }

        /// <summary>
        /// A plain 32-bit integer property under dispatch id 2. The managed side does no range
        /// checking, so any int is forwarded as given.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        int printitemId { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(2)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(2)] set; }

        /// <summary>
        /// The string crosses as a BSTR inside the dispatch call in both directions. The getter's
        /// result is converted into a new managed string on each read.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        string overlayName { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(3)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [global::System.Runtime.InteropServices.DispIdAttribute(3)] set; }
    }

    /// <summary>
    /// A dispatch interface of add operations keyed by integer ids, plus a cache setting. No
    /// creatable class in this file implements it, so an instance has to come from elsewhere and be
    /// cast to this interface.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("7D56DDF0-A276-11D3-B9F2-00105AABC44B")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface ICadXDBentity
    {

        /// <summary>
        /// PreserveSig keeps the COM-declared signature, so the short the object returns reaches
        /// the caller unchanged and is never turned into an exception by the wrapper. Callers must
        /// inspect it themselves. Every method marked this way below behaves the same.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        short AddCustomer(int customerId, int publisherId);

        /// <summary>
        /// userfieldId crosses as a 32-bit int and Value as a BSTR, in that positional order within
        /// the dispatch call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        short AddUserfield(int userfieldId, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);

        /// <summary>
        /// AddCustomer, AddOwner, AddDesigner and AddSalesperson all take (int id, int publisherId)
        /// and differ only in name and dispatch id. Swapping ids between them would still compile
        /// and would silently invoke a different operation with the same arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        short AddOwner(int ownerId, int publisherId);

        /// <summary>
        /// Same shape as AddOwner under dispatch id 4, so the id alone decides which COM member
        /// runs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        short AddDesigner(int designerId, int publisherId);

        /// <summary>
        /// Same shape as AddDesigner under dispatch id 5; both ints are forwarded without
        /// validation.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        short AddSalesperson(int salespersonId, int publisherId);

        /// <summary>
        /// Both arguments are separate BSTRs matched by position. Swapping charCode and charDesc at
        /// a call site compiles cleanly but sends each value to the other's slot.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        short AddCharacteristic([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string charCode, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string charDesc);

        /// <summary>
        /// Both arguments are 16-bit shorts, so a caller holding an int must narrow it first. For
        /// example, 40000 does not fit and needs an explicit cast that wraps to -25536.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        short SetCache(short cacheSetting, short cacheEntity);
    }

    /// <summary>
    /// A creatable coclass wrapper: new CadXDefFolderValueClass() makes the runtime create the COM
    /// object registered under the GUID above. ClassInterfaceType.None means no class interface is
    /// exposed to COM. Its extern methods satisfy the listed interfaces and forward to the same
    /// dispatch ids as ICadXDefFolderValue.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("30EA9C62-7E2C-11D6-BAA6-0060976A1105")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXDefFolderValueClass : ICadXDefFolderValue, CadXDefFolderValue
    {

        /// <summary>
        /// extern with InternalCall means the runtime supplies the body. The dispatch id must match
        /// StartScan in ICadXDefFolderValue, because both declarations reach the same COM member.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern short StartScan();

        /// <summary>
        /// The result is an interface pointer wrapped as CadXDefFolderValueEntry. If the object
        /// hands back a null pointer, the caller sees a managed null rather than an exception, so
        /// results need a null check.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern CadXDefFolderValueEntry GetNext();

        /// <summary>
        /// Value is passed as a BSTR, and the result is marshaled the same way as GetNext. A lookup
        /// the object answers with a null pointer therefore arrives as null instead of throwing.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern CadXDefFolderValueEntry Find([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
    }

    /// <summary>
    /// The dispatch interface implemented by CadXDefFolderValueClass. Ids 1 to 3 here and in that
    /// class must stay identical, since both routes invoke the same object.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("30EA9C60-7E2C-11D6-BAA6-0060976A1105")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ICadXDefFolderValue
    {

        /// <summary>
        /// Dispatch id 1; the short return is passed through untouched under PreserveSig.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        short StartScan();

        /// <summary>
        /// Dispatch id 2; an interface-typed return that can be null when the object supplies no
        /// entry.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        CadXDefFolderValueEntry GetNext();

        /// <summary>
        /// Dispatch id 3; same marshaling as GetNext, with the string argument sent as a BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        CadXDefFolderValueEntry Find([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
    }

    /// <summary>
    /// A creatable wrapper with a single member, which is the only link in this file from a folder
    /// entry down to its value collection.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("AF57CF5C-DA3F-11D3-9368-006097292A75")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXDefFolderEntryClass : ICadXDefFolderEntry, CadXDefFolderEntry
    {

        /// <summary>
        /// Uses dispatch id 3 even though it is the only member, and that id must match
        /// ICadXDefFolderEntry.GetValues. The returned CadXDefFolderValue supports the same
        /// StartScan, GetNext and Find calls as the folder one level up.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern CadXDefFolderValue GetValues();
    }

    /// <summary>
    /// The dispatch interface implemented by CadXDefFolderEntryClass; its single member keeps id 3.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("AF57CF4D-DA3F-11D3-9368-006097292A75")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ICadXDefFolderEntry
    {

        /// <summary>
        /// Returns an interface pointer wrapped as CadXDefFolderValue, or null if the object
        /// provides none.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        CadXDefFolderValue GetValues();
    }

    /// <summary>
    /// A creatable wrapper with the same three-member shape as CadXDefFolderValueClass one level
    /// higher: StartScan, GetNext and Find, but yielding CadXDefFolderEntry objects.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("AF57CF4C-DA3F-11D3-9368-006097292A75")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXDefaultsFolderClass : ICadXDefaultsFolder, CadXDefaultsFolder
    {

        /// <summary>
        /// Dispatch id 1, kept in step with ICadXDefaultsFolder.StartScan.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern short StartScan();

        /// <summary>
        /// Dispatch id 2; the returned CadXDefFolderEntry leads on to GetValues.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern CadXDefFolderEntry GetNext();

        /// <summary>
        /// entry is passed as a BSTR. A null interface pointer in reply comes back as managed null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern CadXDefFolderEntry Find([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string entry);
    }

    /// <summary>
    /// The dispatch interface implemented by CadXDefaultsFolderClass. Its ids 1 to 3 mirror that
    /// class exactly.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("AF57CF3D-DA3F-11D3-9368-006097292A75")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ICadXDefaultsFolder
    {

        /// <summary>
        /// Dispatch id 1, returning the object's short as is.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        short StartScan();

        /// <summary>
        /// Dispatch id 2, returning a CadXDefFolderEntry or null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        CadXDefFolderEntry GetNext();

        /// <summary>
        /// Dispatch id 3; entry crosses as a BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        CadXDefFolderEntry Find([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string entry);
    }

    /// <summary>
    /// The starting point of the defaults chain. GetDefaultsFolder returns the folder object from
    /// which entries and values are reached through the calls declared above.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("CCC53E7E-D990-11D3-9367-006097292A75")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXDefsClass : ICadXDefs, CadXDefs
    {

        /// <summary>
        /// folderpath is sent as a BSTR. The returned folder pointer is wrapped as
        /// CadXDefaultsFolder and may be null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern CadXDefaultsFolder GetDefaultsFolder([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string folderpath);

        /// <summary>
        /// MarshalAs Struct on an object return means the COM side returns a VARIANT. The runtime
        /// converts it to whatever managed type it holds; for example, a SAFEARRAY becomes a
        /// managed array. Callers must test the runtime type before casting. shownInType is
        /// forwarded unchanged as a short.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetOutputsTypeList(short shownInType);
    }

    /// <summary>
    /// The dispatch interface implemented by CadXDefsClass, with matching ids 1 and 2.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("CCC53E6B-D990-11D3-9367-006097292A75")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface ICadXDefs
    {

        /// <summary>
        /// Dispatch id 1; same BSTR argument and interface return as the class method.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        CadXDefaultsFolder GetDefaultsFolder([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string folderpath);

        /// <summary>
        /// Dispatch id 2; returns a VARIANT-converted object whose type the caller must check.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetOutputsTypeList(short shownInType);
    }

    /// <summary>
    /// Wraps one menu object. CadXStandardClass.GetIQMenuData returns an IDispatch object that
    /// callers cast to the interfaces this class implements.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("E26C9F1C-E3B5-11D3-8AA7-006097292BB4")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXIQMenuDataClass : ICadXIQMenuData, CadXIQMenuData
    {

        /// <summary>
        /// Dispatch ids in this class begin at 3 and must stay as declared. They address members of
        /// the COM object, not positions in this list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern short MenuNum();

        /// <summary>
        /// Dispatch id 4; the short result is returned unchanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern short MenuType();

        /// <summary>
        /// The BSTR the object returns is converted into a managed string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string MenuName();

        /// <summary>
        /// NumVars returns a short, and GetVar's VarNum parameter is also a short, so both are
        /// limited to the 16-bit range.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern short NumVars();

        /// <summary>
        /// The COM-side boolean is converted to a managed bool. The two boolean getters that follow
        /// are marshaled the same way.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern bool IsLWDMenu();

        /// <summary>
        /// Dispatch id 8; a bool result with no arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern bool GetShowWGTLCheckBox();

        /// <summary>
        /// Dispatch id 9; a bool result with no arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern bool GetShowRatioProblemCheckBox();

        /// <summary>
        /// Returns a raw IDispatch pointer typed as object. The caller must cast it to the
        /// interface it needs, for example one implemented by CadXIQVarDataClass or
        /// CadXIQRadioDataClass. A cast to an interface the object does not support throws
        /// InvalidCastException.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object GetVar(short VarNum);
    }

    /// <summary>
    /// Adds GetCaption on top of varName, which it shares by name and by dispatch id 4 with
    /// CadXIQVarDataClass. A caller needing only varName can therefore treat either kind alike.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("E26C9F22-E3B5-11D3-8AA7-006097292BB4")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXIQRadioDataClass : ICadXIQRadioData, CadXIQRadioData
    {

        /// <summary>
        /// Dispatch id 4, matching varName in CadXIQVarDataClass; the BSTR result becomes a managed
        /// string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string varName();

        /// <summary>
        /// ButtonNumber is a short forwarded without checks. The caption comes back as a BSTR
        /// converted to a managed string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetCaption(short ButtonNumber);
    }

    /// <summary>
    /// The smallest wrapper in this file, exposing only varName under dispatch id 4.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("E26C9F1F-E3B5-11D3-8AA7-006097292BB4")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXIQVarDataClass : ICadXIQVarData, CadXIQVarData
    {

        /// <summary>
        /// The BSTR result is converted to a managed string on each call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string varName();
    }

    /// <summary>
    /// The largest wrapper in this file, with eleven methods. Most return a short that PreserveSig
    /// passes straight through, and GetError returns a string. GetIQMenuData is the source of the
    /// IDispatch menu objects handled by CadXIQMenuDataClass.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("6A9A4E36-FB3D-11D3-9392-006097292A75")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadXStandardClass : ICadXStandard, CadXStandard
    {

        /// <summary>
        /// StandardName is sent as a BSTR; the short result is not interpreted by the wrapper.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern short OpenStandard([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string StandardName);

        /// <summary>
        /// Board and ParameterSet are separate BSTRs matched by position, so their order at the
        /// call site matters.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern short SetBoardAndPset([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Board, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string ParameterSet);

        /// <summary>
        /// Returns a short, so any count it reports is bounded by 32767.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern short GetIQMenuCount();

        /// <summary>
        /// Both MenuNum and HighestSeenMenu are shorts. The result is a raw IDispatch object that
        /// must be cast before use. FinishIQMenus takes a HighestSeenMenu argument of the same
        /// type.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object GetIQMenuData(short MenuNum, short HighestSeenMenu);

        /// <summary>
        /// outputFile is marshaled as LPWStr, a null-terminated UTF-16 pointer, unlike the BSTR
        /// strings used everywhere else. That pointer is only valid for the duration of the call.
        /// width and height are shorts, so neither can exceed 32767.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern short GetIQMenuDocPlot(short MenuNum, short VarNum, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.LPWStr)] string outputFile, short OutputType, short width, short height);

        /// <summary>
        /// MenuNum is a short forwarded unchanged; the short result is returned as is.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern short CheckIQMenuDataSyntax(short MenuNum);

        /// <summary>
        /// Same signature as CheckIQMenuDataSyntax under dispatch id 7; only the id distinguishes
        /// the two.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern short SetIQMenuData(short MenuNum);

        /// <summary>
        /// Returns a BSTR converted to a managed string, and the method takes no arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetError();

        /// <summary>
        /// HighestSeenMenu is a short, the same type as the parameter of that name on
        /// GetIQMenuData.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern short FinishIQMenus(short HighestSeenMenu);

        /// <summary>
        /// Takes no arguments and returns the object's short unchanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern short RunOpenStandard();

        /// <summary>
        /// fileName is sent as a BSTR, unlike the LPWStr path in GetIQMenuDocPlot.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern short Save([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string fileName);
    }

    /// <summary>
    /// A creatable wrapper with two dialog methods sharing the signature (short Type, BSTR
    /// itemName), plus a string getter.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("A78ACD3A-2710-431F-8B0E-366B667B9A6C")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class CadxImportTuningFileClass : ICadxImportTuningFile, CadxImportTuningFile
    {

        /// <summary>
        /// Type is a short and itemName a BSTR, matched by position; the short result is passed
        /// through under PreserveSig.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern short RunImportTuningFileDlg(short Type, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string itemName);

        /// <summary>
        /// The BSTR result is converted into a managed string and takes no arguments.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetErrorString();

        /// <summary>
        /// Has the same parameter list as RunImportTuningFileDlg and differs only by dispatch id 3,
        /// so the id alone selects which dialog the object runs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern short RunImportTuningItemDlg(short Type, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string itemName);
    }
}
