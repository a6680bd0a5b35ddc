/*
 * Declares the COM event interface of a CAD control: each event reaches .NET code as a call on one
 * of these methods. Calls come through IDispatch, so they are matched by DispId, never by method
 * name or position. Four standard mouse and click events sit beside custom events for added
 * annotations and dimensions, item edits, zooming and rotation. Every method returns void and has
 * integer arguments or none.
 */
namespace CADXLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType 4096 is the FDispatchable flag and InterfaceType(2) is InterfaceIsIDispatch, so
    /// every call arrives through IDispatch::Invoke and is routed by DispId alone. Each DispId must
    /// therefore stay matched to the one the control fires, and the GUID is the interface's COM
    /// identity.
    /// </summary>
    [TypeLibType(4096)]
    [Guid("B642F376-218D-11d2-AFBC-0060976A10C1"), InterfaceType(2), ComImport]
    public interface _DCadXEvents
    {
        /// <summary>
        /// The ids -601 and -605 to -607 are the standard OLE DispIds for the stock DblClick,
        /// MouseDown, MouseMove and MouseUp events. PreserveSig keeps each signature exactly as
        /// declared, with no HRESULT conversion.
        /// </summary>
        [DispId(-601), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick();
        /// <summary>
        /// Button and Shift carry mouse-button and modifier-key state as shorts. ComAliasName only
        /// records that x and y are OLE pixel positions and does not change how they are marshaled.
        /// </summary>
        [DispId(-605), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        /// <summary>
        /// Custom DispIds start at 1. TextAnnAdded reports only a start point, while the arrow and
        /// dimension events report a start and an end point.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void TextAnnAdded(int startX, int startY);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ArrowAnnAdded(int startX, int startY, int endX, int endY);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DistDimAdded(int startX, int startY, int endX, int endY);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AngleDimAdded(int startX, int startY, int endX, int endY);
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RadiusDimAdded(int startX, int startY, int endX, int endY);
        /// <summary>
        /// From here on, most events pass nothing about the affected item.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        void GraphicImageAdded();
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemScaled();
        /// <summary>
        /// itemType is a plain int whose values this interface does not define.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemSelected(int itemType);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemDeleted();
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemRedone();
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemMoved();
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ZoomIn();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        void ZoomOut();
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ScaleToFit();
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RotateRight90();
        /// <summary>
        /// 0x10 and 0x11 are 16 and 17. ItemUndone's 17 is not next to ItemRedone's 10, since ids
        /// need only be unique and match what the control fires.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RotateGen();
        [DispId(0x11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemUndone();
    }
}
