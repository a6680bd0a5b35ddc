/*
 * Exposes the _DCadXEvents source interface of the COM control as .NET events, one per event
 * method, each with its own delegate type.
 */
namespace CADXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComEventInterface tells the runtime that subscribing to these events on a COM object is
    /// handled by _DCadXEvents_EventProvider, which connects to the _DCadXEvents connection point;
    /// ComVisible(false) keeps this interface hidden from COM.
    /// </summary>
    [ComEventInterface(typeof(_DCadXEvents), typeof(_DCadXEvents_EventProvider)), ComVisible(false), TypeLibType(16)]
    public interface _DCadXEvents_Event
    {
        /// <summary>
        /// Event names match the _DCadXEvents calls they receive, as DblClick, MouseDown and
        /// ItemSelected show in the example.
        /// </summary>
        event _DCadXEvents_DblClickEventHandler DblClick;
        event _DCadXEvents_MouseDownEventHandler MouseDown;
        event _DCadXEvents_MouseMoveEventHandler MouseMove;
        event _DCadXEvents_MouseUpEventHandler MouseUp;
        event _DCadXEvents_TextAnnAddedEventHandler TextAnnAdded;
        event _DCadXEvents_ArrowAnnAddedEventHandler ArrowAnnAdded;
        event _DCadXEvents_DistDimAddedEventHandler DistDimAdded;
        event _DCadXEvents_AngleDimAddedEventHandler AngleDimAdded;
        event _DCadXEvents_RadiusDimAddedEventHandler RadiusDimAdded;
        event _DCadXEvents_GraphicImageAddedEventHandler GraphicImageAdded;
        event _DCadXEvents_ItemScaledEventHandler ItemScaled;
        event _DCadXEvents_ItemSelectedEventHandler ItemSelected;
        event _DCadXEvents_ItemDeletedEventHandler ItemDeleted;
        event _DCadXEvents_ItemRedoneEventHandler ItemRedone;
        event _DCadXEvents_ItemMovedEventHandler ItemMoved;
        event _DCadXEvents_ZoomInEventHandler ZoomIn;
        event _DCadXEvents_ZoomOutEventHandler ZoomOut;
        event _DCadXEvents_ScaleToFitEventHandler ScaleToFit;
        event _DCadXEvents_RotateRight90EventHandler RotateRight90;
        event _DCadXEvents_RotateGenEventHandler RotateGen;
        event _DCadXEvents_ItemUndoneEventHandler ItemUndone;
    }
}
