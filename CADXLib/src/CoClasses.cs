/*
 * Declares the library's creatable COM types as interop interfaces. Each empty interface inherits
 * the members of one underlying interface and carries a Guid plus a CoClass attribute naming its
 * implementing class, which lets C# code write new on the interface name to create that class.
 * CadX also inherits _DCadXEvents_Event, so the control's methods and its events sit on one type.
 */
namespace CADXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid on each ComImport interface is the IID used when a COM object is cast to it, so it
    /// must name an interface the object supports or the cast fails.
    /// </summary>
    [ComImport, Guid("B642F375-218D-11D2-AFBC-0060976A10C1"), CoClass(typeof(CadXClass))]
    public interface CadX : _DCadX, _DCadXEvents_Event
    {
    }

    /// <summary>
    /// Like the others, this one adds no members of its own; calls go to ICadXDefFolderValue.
    /// </summary>
    [ComImport, Guid("30EA9C60-7E2C-11D6-BAA6-0060976A1105"), CoClass(typeof(CadXDefFolderValueClass))]
    public interface CadXDefFolderValue : ICadXDefFolderValue
    {
    }

    [ComImport, Guid("AF57CF4D-DA3F-11D3-9368-006097292A75"), CoClass(typeof(CadXDefFolderEntryClass))]
    public interface CadXDefFolderEntry : ICadXDefFolderEntry
    {
    }

    [ComImport, Guid("AF57CF3D-DA3F-11D3-9368-006097292A75"), CoClass(typeof(CadXDefaultsFolderClass))]
    public interface CadXDefaultsFolder : ICadXDefaultsFolder
    {
    }

    [ComImport, Guid("CCC53E6B-D990-11D3-9367-006097292A75"), CoClass(typeof(CadXDefsClass))]
    public interface CadXDefs : ICadXDefs
    {
    }

    [ComImport, Guid("E26C9F0B-E3B5-11D3-8AA7-006097292BB4"), CoClass(typeof(CadXIQMenuDataClass))]
    public interface CadXIQMenuData : ICadXIQMenuData
    {
    }

    [ComImport, Guid("E26C9F20-E3B5-11D3-8AA7-006097292BB4"), CoClass(typeof(CadXIQRadioDataClass))]
    public interface CadXIQRadioData : ICadXIQRadioData
    {
    }

    [ComImport, Guid("E26C9F1D-E3B5-11D3-8AA7-006097292BB4"), CoClass(typeof(CadXIQVarDataClass))]
    public interface CadXIQVarData : ICadXIQVarData
    {
    }

    [ComImport, Guid("6A9A4E27-FB3D-11D3-9392-006097292A75"), CoClass(typeof(CadXStandardClass))]
    public interface CadXStandard : ICadXStandard
    {
    }

    [ComImport, Guid("41535907-AC8D-40FD-9A1B-17E2BF7C5170"), CoClass(typeof(CadxImportTuningFileClass))]
    public interface CadxImportTuningFile : ICadxImportTuningFile
    {
    }

    // Returned by ICadXDefFolderValue.GetNext/Find; none of its members is called here.
    [ComImport, Guid("9C770AF5-B966-47EB-9845-B3FE7298F7FF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(4096)]
    public interface CadXDefFolderValueEntry
    {
    }

    // Implemented by CadXClass, which implements none of its members explicitly.
    [ComImport, Guid("10D62291-F601-4260-AC6B-F7E529CD5289"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(4096)]
    public interface ICadXGraphProp
    {
    }
}
