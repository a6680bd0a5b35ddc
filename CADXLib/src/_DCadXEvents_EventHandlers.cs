/*
 * Gives one delegate type per method of _DCadXEvents, 21 in all, each with the same parameter
 * list. Because the signatures match, a method receiving an event can pass its arguments straight
 * to a delegate of the matching type. The delegates are listed in a different order from the
 * interface, so pair them by name, not by position.
 */
namespace CADXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComVisible(false) keeps these delegates out of COM, so only .NET code uses them. The mouse
    /// handlers keep the interface's pixel aliases on x and y.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCadXEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void _DCadXEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void _DCadXEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    /// <summary>
    /// The parameterless handlers match events that carry no data, so a subscriber learns only that
    /// the event happened.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCadXEvents_ItemMovedEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_ItemUndoneEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_AngleDimAddedEventHandler(int startX, int startY, int endX, int endY);
    [ComVisible(false)]
    public delegate void _DCadXEvents_DistDimAddedEventHandler(int startX, int startY, int endX, int endY);
    [ComVisible(false)]
    public delegate void _DCadXEvents_RadiusDimAddedEventHandler(int startX, int startY, int endX, int endY);
    [ComVisible(false)]
    public delegate void _DCadXEvents_ArrowAnnAddedEventHandler(int startX, int startY, int endX, int endY);
    /// <summary>
    /// Takes only a start point, matching TextAnnAdded, unlike the four-coordinate arrow and
    /// dimension handlers above it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCadXEvents_TextAnnAddedEventHandler(int startX, int startY);
    [ComVisible(false)]
    public delegate void _DCadXEvents_GraphicImageAddedEventHandler();
    /// <summary>
    /// Receives itemType exactly as ItemSelected supplies it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCadXEvents_ItemSelectedEventHandler(int itemType);
    [ComVisible(false)]
    public delegate void _DCadXEvents_ItemDeletedEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_DblClickEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_ItemRedoneEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_ZoomInEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_ZoomOutEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_ItemScaledEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_ScaleToFitEventHandler();
    [ComVisible(false)]
    public delegate void _DCadXEvents_RotateRight90EventHandler();
    /// <summary>
    /// RotateGen has no arguments, unlike RotateRight90, whose name states a fixed angle.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCadXEvents_RotateGenEventHandler();
}
