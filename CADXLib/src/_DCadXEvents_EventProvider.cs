/*
 * Turns .NET event handlers into COM connection-point sinks on the control's _DCadXEvents point.
 * Each add accessor wraps its delegate in a new _DCadXEvents_SinkHelper and passes it to Advise,
 * which looks up the point on first use, advises the helper and lists it. Each remove accessor
 * hands Unadvise a test on its own delegate field, and the first matching helper is unadvised by
 * its cookie and unlisted. Dispose unadvises all listed helpers and drops the cached point. All
 * three take one lock on this, so the list and the point change together.
 */
namespace CADXLib
{
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed class _DCadXEvents_EventProvider : _DCadXEvents_Event, IDisposable
    {
        /// <summary>
        /// Cast in the constructor, so an object that is not an IConnectionPointContainer fails
        /// with InvalidCastException there, not on the first add.
        /// </summary>
        private readonly IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Null until the first Advise and again after Dispose; the next add looks it up anew.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// One helper per added handler, in add order; adding the same delegate twice lists two
        /// helpers, each advised with its own cookie.
        /// </summary>
        private readonly List<_DCadXEvents_SinkHelper> m_aEventSinkHelpers = new List<_DCadXEvents_SinkHelper>();

        public _DCadXEvents_EventProvider(object pointContainer)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)pointContainer;
        }

        private void Advise(_DCadXEvents_SinkHelper sink)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Guid iid = typeof(_DCadXEvents).GUID;
                    // The container must return a point for this IID; if it gives null, the Advise
                    // call below throws NullReferenceException.
                    m_ConnectionPointContainer.FindConnectionPoint(ref iid, out m_ConnectionPoint);
                }
                // The cookie is written straight into the helper, and the helper is listed only
                // after Advise returns, so a failed Advise leaves nothing listed.
                m_ConnectionPoint.Advise(sink, out sink.m_dwCookie);
                m_aEventSinkHelpers.Add(sink);
            }
        }

        private void Unadvise(Predicate<_DCadXEvents_SinkHelper> holdsDelegate)
        {
            lock (this)
            {
                _DCadXEvents_SinkHelper sink = m_aEventSinkHelpers.Find(holdsDelegate);
                // No helper matches when the handler was never added or was already removed, or
                // after Dispose has cleared the list; the call then does nothing and the possibly
                // null point is not touched.
                if (sink == null)
                {
                    return;
                }
                // Unadvise comes before removal from the list, so if it throws, the helper stays
                // listed and Dispose will try it again.
                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                m_aEventSinkHelpers.Remove(sink);
            }
        }

        public void Dispose()
        {
            lock (this)
            {
                // Each cookie is given back in add order; with nothing listed, as on a second
                // Dispose, the null point is never touched.
                foreach (_DCadXEvents_SinkHelper sink in m_aEventSinkHelpers)
                {
                    m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                }
                m_aEventSinkHelpers.Clear();
                m_ConnectionPoint = null;
            }
        }

        /// <summary>
        /// Adding a handler that is already attached advises a second helper, so two helpers hold
        /// it; one -= then removes only the first of them, since List.Find returns the first match.
        /// </summary>
        public event _DCadXEvents_DblClickEventHandler DblClick
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_DblClickDelegate = value }); }
            // == on delegates compares target and method, so a different delegate instance with
            // the same target and method also matches.
            remove { Unadvise(sink => sink.m_DblClickDelegate == value); }
        }

        public event _DCadXEvents_MouseDownEventHandler MouseDown
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_MouseDownDelegate = value }); }
            remove { Unadvise(sink => sink.m_MouseDownDelegate == value); }
        }

        public event _DCadXEvents_MouseMoveEventHandler MouseMove
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_MouseMoveDelegate = value }); }
            remove { Unadvise(sink => sink.m_MouseMoveDelegate == value); }
        }

        public event _DCadXEvents_MouseUpEventHandler MouseUp
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_MouseUpDelegate = value }); }
            remove { Unadvise(sink => sink.m_MouseUpDelegate == value); }
        }

        public event _DCadXEvents_TextAnnAddedEventHandler TextAnnAdded
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_TextAnnAddedDelegate = value }); }
            remove { Unadvise(sink => sink.m_TextAnnAddedDelegate == value); }
        }

        public event _DCadXEvents_ArrowAnnAddedEventHandler ArrowAnnAdded
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ArrowAnnAddedDelegate = value }); }
            remove { Unadvise(sink => sink.m_ArrowAnnAddedDelegate == value); }
        }

        public event _DCadXEvents_DistDimAddedEventHandler DistDimAdded
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_DistDimAddedDelegate = value }); }
            remove { Unadvise(sink => sink.m_DistDimAddedDelegate == value); }
        }

        public event _DCadXEvents_AngleDimAddedEventHandler AngleDimAdded
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_AngleDimAddedDelegate = value }); }
            remove { Unadvise(sink => sink.m_AngleDimAddedDelegate == value); }
        }

        public event _DCadXEvents_RadiusDimAddedEventHandler RadiusDimAdded
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_RadiusDimAddedDelegate = value }); }
            remove { Unadvise(sink => sink.m_RadiusDimAddedDelegate == value); }
        }

        public event _DCadXEvents_GraphicImageAddedEventHandler GraphicImageAdded
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_GraphicImageAddedDelegate = value }); }
            remove { Unadvise(sink => sink.m_GraphicImageAddedDelegate == value); }
        }

        public event _DCadXEvents_ItemScaledEventHandler ItemScaled
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ItemScaledDelegate = value }); }
            remove { Unadvise(sink => sink.m_ItemScaledDelegate == value); }
        }

        public event _DCadXEvents_ItemSelectedEventHandler ItemSelected
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ItemSelectedDelegate = value }); }
            remove { Unadvise(sink => sink.m_ItemSelectedDelegate == value); }
        }

        public event _DCadXEvents_ItemDeletedEventHandler ItemDeleted
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ItemDeletedDelegate = value }); }
            remove { Unadvise(sink => sink.m_ItemDeletedDelegate == value); }
        }

        public event _DCadXEvents_ItemRedoneEventHandler ItemRedone
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ItemRedoneDelegate = value }); }
            remove { Unadvise(sink => sink.m_ItemRedoneDelegate == value); }
        }

        public event _DCadXEvents_ItemMovedEventHandler ItemMoved
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ItemMovedDelegate = value }); }
            remove { Unadvise(sink => sink.m_ItemMovedDelegate == value); }
        }

        public event _DCadXEvents_ZoomInEventHandler ZoomIn
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ZoomInDelegate = value }); }
            remove { Unadvise(sink => sink.m_ZoomInDelegate == value); }
        }

        public event _DCadXEvents_ZoomOutEventHandler ZoomOut
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ZoomOutDelegate = value }); }
            remove { Unadvise(sink => sink.m_ZoomOutDelegate == value); }
        }

        public event _DCadXEvents_ScaleToFitEventHandler ScaleToFit
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ScaleToFitDelegate = value }); }
            remove { Unadvise(sink => sink.m_ScaleToFitDelegate == value); }
        }

        public event _DCadXEvents_RotateRight90EventHandler RotateRight90
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_RotateRight90Delegate = value }); }
            remove { Unadvise(sink => sink.m_RotateRight90Delegate == value); }
        }

        public event _DCadXEvents_RotateGenEventHandler RotateGen
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_RotateGenDelegate = value }); }
            remove { Unadvise(sink => sink.m_RotateGenDelegate == value); }
        }

        public event _DCadXEvents_ItemUndoneEventHandler ItemUndone
        {
            add { Advise(new _DCadXEvents_SinkHelper { m_ItemUndoneDelegate = value }); }
            remove { Unadvise(sink => sink.m_ItemUndoneDelegate == value); }
        }
    }
}
