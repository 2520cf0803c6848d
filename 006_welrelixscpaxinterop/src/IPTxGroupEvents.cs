/*
 * Connects .NET delegates to the COM events of a group control through the connection point
 * protocol. The event provider wraps a connection point container and looks up one connection
 * point on the first subscription. Each add_ call creates its own sink helper, advises it and
 * keeps it in a list with its cookie. The COM object then calls the sink's interface methods,
 * which forward to the one delegate that sink holds. A remove_ call unadvises the first matching
 * sink, and removing the last sink resets the provider so the next add_ looks the connection point
 * up again.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class IPTxGroupEvents_SinkHelper : IPTxGroupEvents
    {
        /// <summary>
        /// Cookie returned by Advise for this sink; the provider passes it to Unadvise when the
        /// handler is removed.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// The add_ call that created a sink stores at most one of these delegates; the rest stay
        /// null, so that sink ignores the other events.
        /// </summary>
        public IPTxGroupEvents_OnMouseUpEventHandler m_OnMouseUpDelegate;
        public IPTxGroupEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;
        public IPTxGroupEvents_OnMouseDownEventHandler m_OnMouseDownDelegate;
        public IPTxGroupEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        public IPTxGroupEvents_OnClickEventHandler m_OnClickDelegate;

        /// <summary>
        /// The COM object calls this through IPTxGroupEvents; it passes button, shift state and
        /// coordinates unchanged to the stored delegate, if one is set.
        /// </summary>
        public void OnMouseUp(short aButton, short aShift, float ax, float ay)
        {
            if (m_OnMouseUpDelegate != null)
            {
                m_OnMouseUpDelegate(aButton, aShift, ax, ay);
            }
        }

        public void OnMouseMove(short aButton, short aShift, float ax, float ay)
        {
            if (m_OnMouseMoveDelegate != null)
            {
                m_OnMouseMoveDelegate(aButton, aShift, ax, ay);
            }
        }

        public void OnMouseDown(short aButton, short aShift, float ax, float ay)
        {
            if (m_OnMouseDownDelegate != null)
            {
                m_OnMouseDownDelegate(aButton, aShift, ax, ay);
            }
        }

        /// <summary>
        /// Takes no arguments and forwards only when a double-click delegate was stored.
        /// </summary>
        public void OnDblClick()
        {
            if (m_OnDblClickDelegate != null)
            {
                m_OnDblClickDelegate();
            }
        }

        public void OnClick()
        {
            if (m_OnClickDelegate != null)
            {
                m_OnClickDelegate();
            }
        }

        /// <summary>
        /// Starts with no cookie and no delegates; the provider sets the cookie and one delegate
        /// right after Advise.
        /// </summary>
        internal IPTxGroupEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnMouseUpDelegate = null;
            m_OnMouseMoveDelegate = null;
            m_OnMouseDownDelegate = null;
            m_OnDblClickDelegate = null;
            m_OnClickDelegate = null;
        }
    }

    internal sealed partial class IPTxGroupEvents_EventProvider : IPTxGroupEvents_Event, IDisposable
    {
        /// <summary>
        /// Container the provider was built from; Init asks it for the connection point.
        /// </summary>
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Null before the first subscription and again after the last removal; the add_ methods
        /// treat null as the signal to run Init.
        /// </summary>
        private UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// One sink helper per subscription, kept in add order, and remove_ searches it from the
        /// start. It is set and cleared together with m_ConnectionPoint.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Looks up the connection point and starts an empty sink list; it only runs under the
        /// lock, from an add_ method.
        /// </summary>
        private void Init()
        {
            UCOMIConnectionPoint connectionPoint;
            // The sixteen bytes form the interface ID that is requested from the container.
            Guid connectionPointGuid = new Guid(new byte[]
		{
			37,76,226,200,202,226,
			209,17,129,160,0,0,
			33,85,147,129
		});
            m_ConnectionPointContainer.FindConnectionPoint(ref connectionPointGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Every subscription gets its own sink and its own Advise, even for the same delegate. For
        /// example, two add_OnMouseUp calls with handler h create two sinks with two cookies, so
        /// each mouse-up then calls h twice.
        /// </summary>
        public void add_OnMouseUp(IPTxGroupEvents_OnMouseUpEventHandler value)
        {
            // The lock on this keeps add_ and remove_ calls on different threads from interleaving
            // their changes to the connection point and the list.
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IPTxGroupEvents_SinkHelper sinkHelper = new IPTxGroupEvents_SinkHelper();
                int dwCookie = 0;
                // Advise runs before the delegate is stored, so a callback that arrives in between
                // finds a null delegate and is ignored. If Advise throws, the sink never reaches
                // the list.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnMouseUpDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes only the first sink whose mouse-up delegate equals value under Delegate.Equals,
        /// meaning the same target and method. With h added twice, one call leaves one sink
        /// advised, so h still fires once per event. A value that matches nothing, or a call before
        /// any add_, changes nothing.
        /// </summary>
        public void remove_OnMouseUp(IPTxGroupEvents_OnMouseUpEventHandler value)
        {
            lock (this)
            {
                // A null list, as before the first add_ or after the last removal, gives count 0,
                // so the loop is skipped.
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IPTxGroupEvents_SinkHelper sinkHelper = (IPTxGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // Sinks created by the other add_ methods have a null mouse-up delegate and
                    // are passed over.
                    if (sinkHelper.m_OnMouseUpDelegate != null && sinkHelper.m_OnMouseUpDelegate.Equals(value))
                    {
                        // The sink leaves the list before Unadvise is called with its cookie;
                        // count still holds the size from before this removal.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // count was taken before removal, so count <= 1 means the list is now
                        // empty. Clearing both fields makes the next add_ call run Init again.
                        if (count <= 1)
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Stopping here matters: after RemoveAt the list is one shorter than
                        // count, so continuing the loop would index past its end.
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Follows the add_OnMouseUp pattern but stores the delegate in m_OnMouseMoveDelegate.
        /// </summary>
        public void add_OnMouseMove(IPTxGroupEvents_OnMouseMoveEventHandler value)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IPTxGroupEvents_SinkHelper sinkHelper = new IPTxGroupEvents_SinkHelper();
                int dwCookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnMouseMoveDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Follows remove_OnMouseUp but matches on m_OnMouseMoveDelegate; sinks for other events
        /// have this field null and are skipped.
        /// </summary>
        public void remove_OnMouseMove(IPTxGroupEvents_OnMouseMoveEventHandler value)
        {
            lock (this)
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IPTxGroupEvents_SinkHelper sinkHelper = (IPTxGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnMouseMoveDelegate != null && sinkHelper.m_OnMouseMoveDelegate.Equals(value))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (count <= 1)
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Follows the add_OnMouseUp pattern but stores the delegate in m_OnMouseDownDelegate.
        /// </summary>
        public void add_OnMouseDown(IPTxGroupEvents_OnMouseDownEventHandler value)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IPTxGroupEvents_SinkHelper sinkHelper = new IPTxGroupEvents_SinkHelper();
                int dwCookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnMouseDownDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Follows remove_OnMouseUp but matches on m_OnMouseDownDelegate.
        /// </summary>
        public void remove_OnMouseDown(IPTxGroupEvents_OnMouseDownEventHandler value)
        {
            lock (this)
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IPTxGroupEvents_SinkHelper sinkHelper = (IPTxGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnMouseDownDelegate != null && sinkHelper.m_OnMouseDownDelegate.Equals(value))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (count <= 1)
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Follows the add_OnMouseUp pattern but stores the no-argument delegate in
        /// m_OnDblClickDelegate.
        /// </summary>
        public void add_OnDblClick(IPTxGroupEvents_OnDblClickEventHandler value)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IPTxGroupEvents_SinkHelper sinkHelper = new IPTxGroupEvents_SinkHelper();
                int dwCookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnDblClickDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Follows remove_OnMouseUp but matches on m_OnDblClickDelegate.
        /// </summary>
        public void remove_OnDblClick(IPTxGroupEvents_OnDblClickEventHandler value)
        {
            lock (this)
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IPTxGroupEvents_SinkHelper sinkHelper = (IPTxGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnDblClickDelegate != null && sinkHelper.m_OnDblClickDelegate.Equals(value))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (count <= 1)
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Follows the add_OnMouseUp pattern but stores the delegate in m_OnClickDelegate.
        /// </summary>
        public void add_OnClick(IPTxGroupEvents_OnClickEventHandler value)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IPTxGroupEvents_SinkHelper sinkHelper = new IPTxGroupEvents_SinkHelper();
                int dwCookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);
                sinkHelper.m_dwCookie = dwCookie;
                sinkHelper.m_OnClickDelegate = value;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Follows remove_OnMouseUp but matches on m_OnClickDelegate. The reset counts sinks of
        /// every kind: with one OnClick sink and one OnMouseUp sink, only the second removal, in
        /// either order, sets m_ConnectionPoint to null.
        /// </summary>
        public void remove_OnClick(IPTxGroupEvents_OnClickEventHandler value)
        {
            lock (this)
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IPTxGroupEvents_SinkHelper sinkHelper = (IPTxGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnClickDelegate != null && sinkHelper.m_OnClickDelegate.Equals(value))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (count <= 1)
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// The cast happens here, so an object that lacks connection point container support fails
        /// with InvalidCastException at construction. No connection point is looked up until the
        /// first add_.
        /// </summary>
        public IPTxGroupEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }

        /// <summary>
        /// Calls Finalize, then GC.SuppressFinalize, so the runtime does not finalize this object
        /// again later.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Dispatch-only outgoing interface that the sink helper implements, and the COM object calls
    /// its members by DispId. DispIds -600 and -601 are the standard OLE click and double-click
    /// IDs, while 100 to 102 are specific to this control.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("C8E24C25-E2CA-11D1-81A0-000021559381")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IPTxGroupEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(-600)]
        void OnClick();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(-601)]
        void OnDblClick();
        /// <summary>
        /// Per the stdole aliases, the coordinates are container positions; button and shift arrive
        /// as 16-bit values.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(100)]
        void OnMouseDown([In] short aButton, [In] short aShift, [In][ComAliasName("stdole.OLE_XPOS_CONTAINER")] float ax, [In][ComAliasName("stdole.OLE_YPOS_CONTAINER")] float ay);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(101)]
        void OnMouseMove([In] short aButton, [In] short aShift, [In][ComAliasName("stdole.OLE_XPOS_CONTAINER")] float ax, [In][ComAliasName("stdole.OLE_YPOS_CONTAINER")] float ay);
        [DispId(102)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void OnMouseUp([In] short aButton, [In] short aShift, [In][ComAliasName("stdole.OLE_XPOS_CONTAINER")] float ax, [In][ComAliasName("stdole.OLE_YPOS_CONTAINER")] float ay);
    }

    /// <summary>
    /// Delegate types for the provider's events. ComVisible(false) keeps them out of the COM type
    /// information exposed by this assembly.
    /// </summary>
    [ComVisible(false)]
    public delegate void IPTxGroupEvents_OnClickEventHandler();

    [ComVisible(false)]
    public delegate void IPTxGroupEvents_OnDblClickEventHandler();

    [ComVisible(false)]
    public delegate void IPTxGroupEvents_OnMouseDownEventHandler([In] short aButton, [In] short aShift, [In][ComAliasName("stdole.OLE_XPOS_CONTAINER")] float ax, [In][ComAliasName("stdole.OLE_YPOS_CONTAINER")] float ay);

    [ComVisible(false)]
    public delegate void IPTxGroupEvents_OnMouseMoveEventHandler([In] short aButton, [In] short aShift, [In][ComAliasName("stdole.OLE_XPOS_CONTAINER")] float ax, [In][ComAliasName("stdole.OLE_YPOS_CONTAINER")] float ay);

    [ComVisible(false)]
    public delegate void IPTxGroupEvents_OnMouseUpEventHandler([In] short aButton, [In] short aShift, [In][ComAliasName("stdole.OLE_XPOS_CONTAINER")] float ax, [In][ComAliasName("stdole.OLE_YPOS_CONTAINER")] float ay);
}
