/*
 * Receives calls made through the _DCadXEvents interface and passes each one on to a .NET
 * delegate. Every event method checks its own public delegate field and, when one is set, calls it
 * with the same arguments in the same order; when the field is null the call returns with no
 * effect. The public fields are the only state, and whoever holds the helper fills them in after
 * creating it through the internal constructor, so any event that arrives before its field is set
 * is dropped.
 */
namespace CADXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is produced for COM, so COM clients see
    /// this object only through the interfaces it implements, here _DCadXEvents. FHidden marks the
    /// type as hidden in the type library, so object browsers do not list it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DCadXEvents_SinkHelper : _DCadXEvents
    {
        /// <summary>
        /// Each m_…Delegate field holds the handler for the event method of the same name. It may
        /// be a combined delegate, in which case every target runs in order. Assigning the field
        /// replaces whatever handlers it held before.
        /// </summary>
        public _DCadXEvents_DblClickEventHandler m_DblClickDelegate;

        public _DCadXEvents_MouseDownEventHandler m_MouseDownDelegate;

        public _DCadXEvents_MouseMoveEventHandler m_MouseMoveDelegate;

        public _DCadXEvents_MouseUpEventHandler m_MouseUpDelegate;

        public _DCadXEvents_TextAnnAddedEventHandler m_TextAnnAddedDelegate;

        public _DCadXEvents_ArrowAnnAddedEventHandler m_ArrowAnnAddedDelegate;

        public _DCadXEvents_DistDimAddedEventHandler m_DistDimAddedDelegate;

        public _DCadXEvents_AngleDimAddedEventHandler m_AngleDimAddedDelegate;

        public _DCadXEvents_RadiusDimAddedEventHandler m_RadiusDimAddedDelegate;

        public _DCadXEvents_GraphicImageAddedEventHandler m_GraphicImageAddedDelegate;

        public _DCadXEvents_ItemScaledEventHandler m_ItemScaledDelegate;

        public _DCadXEvents_ItemSelectedEventHandler m_ItemSelectedDelegate;

        public _DCadXEvents_ItemDeletedEventHandler m_ItemDeletedDelegate;

        public _DCadXEvents_ItemRedoneEventHandler m_ItemRedoneDelegate;

        public _DCadXEvents_ItemMovedEventHandler m_ItemMovedDelegate;

        public _DCadXEvents_ZoomInEventHandler m_ZoomInDelegate;

        public _DCadXEvents_ZoomOutEventHandler m_ZoomOutDelegate;

        public _DCadXEvents_ScaleToFitEventHandler m_ScaleToFitDelegate;

        public _DCadXEvents_RotateRight90EventHandler m_RotateRight90Delegate;

        public _DCadXEvents_RotateGenEventHandler m_RotateGenDelegate;

        public _DCadXEvents_ItemUndoneEventHandler m_ItemUndoneDelegate;

        /// <summary>
        /// Public, so code holding the helper can store a value here. The constructor starts it at
        /// zero.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// A null field means no handler is attached, and the call is ignored. An exception thrown
        /// by the handler is not caught here and propagates out of this method to its caller.
        /// </summary>
        public void DblClick()
        {
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate();
                return;
            }
        }

        /// <summary>
        /// The four values pass through unchanged. Any meaning of button, shift and the x, y
        /// coordinates is settled between the caller and the handler, not here.
        /// </summary>
        public void MouseDown(short button, short shift, int x, int y)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(button, shift, x, y);
                return;
            }
        }

        /// <summary>
        /// Same forwarding as MouseDown. The handler runs synchronously inside each call, so its
        /// cost is paid on every call.
        /// </summary>
        public void MouseMove(short button, short shift, int x, int y)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(button, shift, x, y);
                return;
            }
        }

        public void MouseUp(short button, short shift, int x, int y)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(button, shift, x, y);
                return;
            }
        }

        /// <summary>
        /// The two ints reach the handler in the order they arrive. This class gives them no
        /// meaning.
        /// </summary>
        public void TextAnnAdded(int first, int second)
        {
            if (m_TextAnnAddedDelegate != null)
            {
                m_TextAnnAddedDelegate(first, second);
                return;
            }
        }

        /// <summary>
        /// Like DistDimAdded, AngleDimAdded and RadiusDimAdded below, this passes four ints through
        /// unchanged and in order. A missing handler means the event is dropped.
        /// </summary>
        public void ArrowAnnAdded(int first, int second, int third, int fourth)
        {
            if (m_ArrowAnnAddedDelegate != null)
            {
                m_ArrowAnnAddedDelegate(first, second, third, fourth);
                return;
            }
        }

        public void DistDimAdded(int first, int second, int third, int fourth)
        {
            if (m_DistDimAddedDelegate != null)
            {
                m_DistDimAddedDelegate(first, second, third, fourth);
                return;
            }
        }

        public void AngleDimAdded(int first, int second, int third, int fourth)
        {
            if (m_AngleDimAddedDelegate != null)
            {
                m_AngleDimAddedDelegate(first, second, third, fourth);
                return;
            }
        }

        public void RadiusDimAdded(int first, int second, int third, int fourth)
        {
            if (m_RadiusDimAddedDelegate != null)
            {
                m_RadiusDimAddedDelegate(first, second, third, fourth);
                return;
            }
        }

        /// <summary>
        /// This method and the remaining event methods down to ItemUndone, except ItemSelected,
        /// carry no data. They only check their field and call the handler.
        /// </summary>
        public void GraphicImageAdded()
        {
            if (m_GraphicImageAddedDelegate != null)
            {
                m_GraphicImageAddedDelegate();
                return;
            }
        }

        public void ItemScaled()
        {
            if (m_ItemScaledDelegate != null)
            {
                m_ItemScaledDelegate();
                return;
            }
        }

        /// <summary>
        /// The single int is handed to the handler as is. If no handler is set, the call is
        /// ignored.
        /// </summary>
        public void ItemSelected(int item)
        {
            if (m_ItemSelectedDelegate != null)
            {
                m_ItemSelectedDelegate(item);
                return;
            }
        }

        public void ItemDeleted()
        {
            if (m_ItemDeletedDelegate != null)
            {
                m_ItemDeletedDelegate();
                return;
            }
        }

        public void ItemRedone()
        {
            if (m_ItemRedoneDelegate != null)
            {
                m_ItemRedoneDelegate();
                return;
            }
        }

        public void ItemMoved()
        {
            if (m_ItemMovedDelegate != null)
            {
                m_ItemMovedDelegate();
                return;
            }
        }

        public void ZoomIn()
        {
            if (m_ZoomInDelegate != null)
            {
                m_ZoomInDelegate();
                return;
            }
        }

        public void ZoomOut()
        {
            if (m_ZoomOutDelegate != null)
            {
                m_ZoomOutDelegate();
                return;
            }
        }

        public void ScaleToFit()
        {
            if (m_ScaleToFitDelegate != null)
            {
                m_ScaleToFitDelegate();
                return;
            }
        }

        public void RotateRight90()
        {
            if (m_RotateRight90Delegate != null)
            {
                m_RotateRight90Delegate();
                return;
            }
        }

        public void RotateGen()
        {
            if (m_RotateGenDelegate != null)
            {
                m_RotateGenDelegate();
                return;
            }
        }

        public void ItemUndone()
        {
            if (m_ItemUndoneDelegate != null)
            {
                m_ItemUndoneDelegate();
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a helper. It starts with every
        /// handler null and a zero cookie, so each event method does nothing until its field is
        /// assigned.
        /// </summary>
        internal _DCadXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_DblClickDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseUpDelegate = null;
            m_TextAnnAddedDelegate = null;
            m_ArrowAnnAddedDelegate = null;
            m_DistDimAddedDelegate = null;
            m_AngleDimAddedDelegate = null;
            m_RadiusDimAddedDelegate = null;
            m_GraphicImageAddedDelegate = null;
            m_ItemScaledDelegate = null;
            m_ItemSelectedDelegate = null;
            m_ItemDeletedDelegate = null;
            m_ItemRedoneDelegate = null;
            m_ItemMovedDelegate = null;
            m_ZoomInDelegate = null;
            m_ZoomOutDelegate = null;
            m_ScaleToFitDelegate = null;
            m_RotateRight90Delegate = null;
            m_RotateGenDelegate = null;
            m_ItemUndoneDelegate = null;
            return;
        }
    }
}
