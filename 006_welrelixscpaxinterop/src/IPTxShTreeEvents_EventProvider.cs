#pragma warning disable 0108
namespace welrelix.scpax.interop
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;

    internal sealed partial class IPTxShTreeEvents_EventProvider : welrelix.scpax.interop.IPTxShTreeEvents_Event, System.IDisposable
    {
        
        /// <summary>
        /// Manages the UCOMIConnectionPointContainer
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// List of IPTxShTreeEvents_SinkHelper
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point obtained by Init. It is null before the first subscription and again
        /// after the sole remaining helper is removed, and each add_ method checks it for null to
        /// decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface and starts a new empty helper
        /// list. It is called from the add_ methods while the instance lock is held and only when
        /// m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            // Local that receives the connection point through the container's out parameter.
            System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
            // Interface ID of the event interface, given as the 16 raw bytes the Guid(byte[])
            // constructor takes; the container is asked for the connection point matching this ID.
            System.Guid connectionPointGuid = new System.Guid(new byte[] {
                0x41,
                0x4c,
                0xe2,
                0xc8,
                0xca,
                0xe2,
                0xd1,
                0x11,
                0x81,
                0xa0,
                0x0,
                0x0,
                0x21,
                0x55,
                0x93,
                0x81});
            // If this lookup throws, the exception leaves through the caller's finally block,
            // which releases the lock, and m_ConnectionPoint stays null so a later add_ call
            // retries the lookup.
            m_ConnectionPointContainer.FindConnectionPoint(ref connectionPointGuid, out pCP);
            // Assigned only after the lookup returns, so a failed lookup cannot leave a half-set
            // connection point behind.
            m_ConnectionPoint = pCP;
            // The ArrayList is untyped, so each remove_ method casts its entries back to the sink
            // helper type.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes a handler by giving it its own sink helper and its own Advise registration
        /// rather than combining delegates. Two calls with the same delegate therefore create two
        /// helpers with two cookies, so the handler is registered twice.
        /// </summary>
        public void add_OnAfterCheck(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterCheckEventHandler newDel)
        {
            // Locks on this instance. Every add_ and remove_ method takes the same lock, so among
            // these methods the Init call, the Advise and Unadvise calls and the list changes
            // never interleave across threads.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null both before any subscription and after the last helper was removed; in
                // either case Init must run before Advise can be called.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // A new helper per subscription. Only this event's field is set below and the
                // helper's other delegate fields stay null, which lets remove_ methods skip
                // helpers that belong to other events.
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                // The 0 only gives the local a value; Advise's out parameter replaces it before it
                // is copied.
                int tempCookie = 0;
                // Registers the helper as a sink on the connection point. The returned cookie
                // identifies this one registration and is what Unadvise needs later. If Advise
                // throws, the helper is never appended, and the finally block still releases the
                // lock.
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                // Kept on the helper so that the matching remove_ method can pass it to Unadvise.
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterCheckDelegate = newDel;
                // Appended last, after Advise succeeded and the cookie was set, so each helper
                // this method adds to the list carries a real cookie.
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                // Runs on success and on exception, so a failing COM call does not leave the
                // instance locked.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first helper whose m_OnAfterCheckDelegate equals newDel. Delegate
        /// equality compares the target and the method, so a new delegate built from the same
        /// method on the same object still matches. If nothing was ever added, or no delegate
        /// matches, the method returns without any change.
        /// </summary>
        public void remove_OnAfterCheck(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterCheckEventHandler newDel)
        {
            // Takes the same instance lock as the add_ methods, so the scan below cannot see a
            // half-appended helper.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null before any subscription and after the last helper was removed;
                // the count then falls back to 0, the loop does not run, and m_ConnectionPoint is
                // never used.
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    // Cast back from the untyped ArrayList; entries are added to it only by the
                    // add_ methods, as sink helpers.
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Helpers created for other events have this field null and are skipped before
                    // Equals is called, so Equals is never called on a null field.
                    if (((eventSinkHelper.m_OnAfterCheckDelegate != null) 
                                && eventSinkHelper.m_OnAfterCheckDelegate.Equals(newDel)))
                    {
                        // The loop always exits right after this removal, so the index shift
                        // caused by RemoveAt is never seen by a later iteration.
                        m_aEventSinkHelpers.RemoveAt(i);
                        // Ends only this helper's COM registration, using the cookie that add_
                        // saved; other helpers keep their own registrations. RemoveAt has already
                        // run, so if this call throws, the helper is already gone from the list.
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        // count is the size before RemoveAt. With 3 helpers, count is 3, 2 remain,
                        // and the connection point and list are kept. With 1 helper, count is 1,
                        // the list is now empty, and the reset below runs.
                        if ((count > 1))
                        {
                            break;
                        }
                        // Dropping the reference makes the next add_ call run Init and look the
                        // connection point up again.
                        m_ConnectionPoint = null;
                        // Set to null rather than left empty; Init creates a new list on the next
                        // subscription.
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                // Releases the lock even when Unadvise throws.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the handler in m_OnOleCompleteDragDelegate of a new advised helper. The helper
        /// list is shared by all events: after one add_OnAfterCheck and one call here it holds two
        /// helpers, each with its own cookie and one field set.
        /// </summary>
        public void add_OnOleCompleteDrag(welrelix.scpax.interop.IPTxShTreeEvents_OnOleCompleteDragEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Only the first subscription for any event, or the first one after the list was
                // reset, reaches Init from here.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnOleCompleteDragDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans the shared list, so count includes helpers of every event. With one click helper
        /// and one complete-drag helper, count is 2. Removing the drag handler takes the count &gt;
        /// 1 break, and the click helper keeps the connection point.
        /// </summary>
        public void remove_OnOleCompleteDrag(welrelix.scpax.interop.IPTxShTreeEvents_OnOleCompleteDragEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnOleCompleteDragDelegate != null) 
                                && eventSinkHelper.m_OnOleCompleteDragDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        // Decides on the count read before the scan, which includes helpers for
                        // other events.
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the feedback handler through its own helper and cookie. A null newDel still
        /// advises a helper whose only set field is null, and because each remove_ method requires
        /// a non-null field before comparing, no remove_ call can later match that helper.
        /// </summary>
        public void add_OnOleGiveFeedback(welrelix.scpax.interop.IPTxShTreeEvents_OnOleGiveFeedbackEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnOleGiveFeedbackDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// A null newDel never matches here: a non-null field's Equals(null) returns false and a
        /// null field is skipped, so the list is left unchanged.
        /// </summary>
        public void remove_OnOleGiveFeedback(welrelix.scpax.interop.IPTxShTreeEvents_OnOleGiveFeedbackEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnOleGiveFeedbackDelegate != null) 
                                && eventSinkHelper.m_OnOleGiveFeedbackDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the start-drag handler through a new helper. The lock is on the provider
        /// object itself, so any other code that locks the same object also blocks these add_ and
        /// remove_ calls while it holds the lock.
        /// </summary>
        public void add_OnOleStartDrag(welrelix.scpax.interop.IPTxShTreeEvents_OnOleStartDragEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnOleStartDragDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace with two helpers, a click helper at 0 and a start-drag helper at 1: count is 2, i
        /// = 0 is skipped because its m_OnOleStartDragDelegate is null, and i = 1 matches and is
        /// removed and unadvised. Since 2 &gt; 1, the method breaks and keeps the connection point.
        /// </summary>
        public void remove_OnOleStartDrag(welrelix.scpax.interop.IPTxShTreeEvents_OnOleStartDragEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnOleStartDragDelegate != null) 
                                && eventSinkHelper.m_OnOleStartDragDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Advises a new helper that holds the drop handler. The cookie is copied to the helper
        /// only after Advise returns, so a helper in the list never carries the placeholder 0 from
        /// tempCookie.
        /// </summary>
        public void add_OnOleDragDrop(welrelix.scpax.interop.IPTxShTreeEvents_OnOleDragDropEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnOleDragDropDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The list is in subscription order, so when the same delegate was added twice, the
        /// earlier registration is removed and unadvised here. The later one stays advised until a
        /// second remove_ call.
        /// </summary>
        public void remove_OnOleDragDrop(welrelix.scpax.interop.IPTxShTreeEvents_OnOleDragDropEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnOleDragDropDelegate != null) 
                                && eventSinkHelper.m_OnOleDragDropDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If Advise throws here right after Init ran, nothing is appended: m_ConnectionPoint stays
        /// set and the new list stays empty.
        /// </summary>
        public void add_OnOleDragOver(welrelix.scpax.interop.IPTxShTreeEvents_OnOleDragOverEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnOleDragOverDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Duplicate trace: adding D twice gives helpers H1 and H2, so count is 2. The first call
        /// removes H1, unadvises its cookie and breaks because 2 &gt; 1. A second call sees count
        /// 1, removes H2, and sets the connection point and list to null.
        /// </summary>
        public void remove_OnOleDragOver(welrelix.scpax.interop.IPTxShTreeEvents_OnOleDragOverEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnOleDragOverDelegate != null) 
                                && eventSinkHelper.m_OnOleDragOverDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a context-menu handler with a separate Advise call, so the number of live
        /// registrations on the one connection point equals the number of helpers in the list.
        /// </summary>
        public void add_OnNodeContextMenu(welrelix.scpax.interop.IPTxShTreeEvents_OnNodeContextMenuEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnNodeContextMenuDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvise is reached only for a helper that was found in the list, and so for a cookie
        /// from a successful Advise; when nothing matches, the method makes no COM call at all.
        /// </summary>
        public void remove_OnNodeContextMenu(welrelix.scpax.interop.IPTxShTreeEvents_OnNodeContextMenuEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnNodeContextMenuDelegate != null) 
                                && eventSinkHelper.m_OnNodeContextMenuDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the shell-menu-selection handler. Init replaces the list only when
        /// m_ConnectionPoint is null, so later subscriptions append to the same list instead of
        /// starting a new one.
        /// </summary>
        public void add_OnAfterShellMenuSelection(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterShellMenuSelectionDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// When the matching helper was the only entry, the method leaves both m_ConnectionPoint
        /// and m_aEventSinkHelpers null, the same state as a provider that has never had a
        /// subscriber.
        /// </summary>
        public void remove_OnAfterShellMenuSelection(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterShellMenuSelectionDelegate != null) 
                                && eventSinkHelper.m_OnAfterShellMenuSelectionDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the shell-menu-popup handler. The helper is appended only after Advise
        /// returns, so an exception from the COM call leaves the list as it was, apart from any new
        /// empty list Init created.
        /// </summary>
        public void add_OnBeforeShellMenuPopup(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeShellMenuPopupDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvise runs while the lock is still held, so a concurrent add_ cannot run Init or
        /// Advise between the list change and the COM unregistration.
        /// </summary>
        public void remove_OnBeforeShellMenuPopup(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeShellMenuPopupDelegate != null) 
                                && eventSinkHelper.m_OnBeforeShellMenuPopupDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers the after-fill handler. Each call costs one Advise call to the COM object and
        /// one list entry, whether or not an equal handler is already subscribed.
        /// </summary>
        public void add_OnAfterFill(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterFillEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterFillDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Last-removal trace: count is 1 and the match is at i = 0. RemoveAt empties the list,
        /// Unadvise ends the registration, count &gt; 1 is false, and both fields are set to null
        /// before the break.
        /// </summary>
        public void remove_OnAfterFill(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterFillEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterFillDelegate != null) 
                                && eventSinkHelper.m_OnAfterFillDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the before-fill handler. On the first subscription for any event, the
        /// container lookup in Init runs inside this call and this lock, so its cost and any
        /// exception it throws land on this add_ call.
        /// </summary>
        public void add_OnBeforeFill(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeFillEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeFillDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only m_OnBeforeFillDelegate is compared. A helper added for another event never matches
        /// here, even if it wraps the same method, because this field is null on that helper.
        /// </summary>
        public void remove_OnBeforeFill(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeFillEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeFillDelegate != null) 
                                && eventSinkHelper.m_OnBeforeFillDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the after-selection-change handler. The cookie stored on the helper is the
        /// only link kept between the list entry and its registration in the COM object.
        /// </summary>
        public void add_OnAfterSelChange(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterSelChangeEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterSelChangeDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// RemoveAt runs before Unadvise. If Unadvise throws, the helper is already out of the
        /// list, the exception leaves through the finally block, and the reset below is skipped.
        /// </summary>
        public void remove_OnAfterSelChange(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterSelChangeEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterSelChangeDelegate != null) 
                                && eventSinkHelper.m_OnAfterSelChangeDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The add_ steps keep a fixed order: Init before Advise because Advise needs the
        /// connection point, and Add after the cookie is set so that remove_ never finds a helper
        /// without one.
        /// </summary>
        public void add_OnBeforeSelChange(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeSelChangeEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeSelChangeDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matching is by delegate equality, not by reference, so a handler built again from the
        /// same method on the same object is removed as well as the exact instance passed to add_.
        /// </summary>
        public void remove_OnBeforeSelChange(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeSelChangeEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeSelChangeDelegate != null) 
                                && eventSinkHelper.m_OnBeforeSelChangeDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the popup-hint handler. Monitor.Enter is called before the try, so if it
        /// fails, the finally block does not run and no lock is released that was never taken.
        /// </summary>
        public void add_OnPopupHint(welrelix.scpax.interop.IPTxShTreeEvents_OnPopupHintEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnPopupHintDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans from index 0 up to the count read at entry. Because the method always breaks after
        /// its single removal, at most one helper is removed per call.
        /// </summary>
        public void remove_OnPopupHint(welrelix.scpax.interop.IPTxShTreeEvents_OnPopupHintEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnPopupHintDelegate != null) 
                                && eventSinkHelper.m_OnPopupHintDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers the after-add-item handler as its own advised helper; that helper's fields for
        /// other events stay null.
        /// </summary>
        public void add_OnAfterAddItem(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterAddItemEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterAddItemDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The list and the connection point are set to null together, and only on the
        /// single-helper path; when the list is null, count is 0 and neither field is touched.
        /// </summary>
        public void remove_OnAfterAddItem(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterAddItemEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterAddItemDelegate != null) 
                                && eventSinkHelper.m_OnAfterAddItemDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the before-add-item handler. The lock makes the null check and Init one step,
        /// so two threads subscribing at once cannot both see a null connection point and run the
        /// lookup twice.
        /// </summary>
        public void add_OnBeforeAddItem(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeAddItemEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeAddItemDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes one before-add-item registration; a handler added several times needs one
        /// call per addition before it is fully removed.
        /// </summary>
        public void remove_OnBeforeAddItem(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeAddItemEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeAddItemDelegate != null) 
                                && eventSinkHelper.m_OnBeforeAddItemDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Double-click handler subscription, following the same flow as the other add_ methods,
        /// with the delegate kept in m_OnDblClickDelegate.
        /// </summary>
        public void add_OnDblClick(welrelix.scpax.interop.IPTxShTreeEvents_OnDblClickEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnDblClickDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace with helpers [click C, double-click D, click C2] and a remove of D: count is 3, i
        /// = 0 is skipped because its m_OnDblClickDelegate is null, and i = 1 matches and is
        /// removed and unadvised. The break leaves [C, C2] on the same connection point.
        /// </summary>
        public void remove_OnDblClick(welrelix.scpax.interop.IPTxShTreeEvents_OnDblClickEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnDblClickDelegate != null) 
                                && eventSinkHelper.m_OnDblClickDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Click handler subscription. Each handler gets its own Advise call, so the COM object
        /// holds one registration per subscription rather than one per provider.
        /// </summary>
        public void add_OnClick(welrelix.scpax.interop.IPTxShTreeEvents_OnClickEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnClickDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// When m_aEventSinkHelpers is null, count is 0 and the method never touches
        /// m_ConnectionPoint, which the shown paths also leave null in that state.
        /// </summary>
        public void remove_OnClick(welrelix.scpax.interop.IPTxShTreeEvents_OnClickEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnClickDelegate != null) 
                                && eventSinkHelper.m_OnClickDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-up handler subscription: Init on first use, then one Advise call and one new list
        /// entry per call.
        /// </summary>
        public void add_OnMouseUp(welrelix.scpax.interop.IPTxShTreeEvents_OnMouseUpEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnMouseUpDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The count &gt; 1 test means that other helpers remain after this removal, because count
        /// was read before RemoveAt shrank the list by one.
        /// </summary>
        public void remove_OnMouseUp(welrelix.scpax.interop.IPTxShTreeEvents_OnMouseUpEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnMouseUpDelegate != null) 
                                && eventSinkHelper.m_OnMouseUpDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes the mouse-move handler through a new helper, leaving the existing helpers and
        /// their cookies untouched.
        /// </summary>
        public void add_OnMouseMove(welrelix.scpax.interop.IPTxShTreeEvents_OnMouseMoveEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnMouseMoveDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Breaks after the first match even when other helpers remain, so if the same delegate
        /// sits in several helpers, only the earliest is removed.
        /// </summary>
        public void remove_OnMouseMove(welrelix.scpax.interop.IPTxShTreeEvents_OnMouseMoveEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnMouseMoveDelegate != null) 
                                && eventSinkHelper.m_OnMouseMoveDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-down handler subscription. The connection point lookup is put off until a call
        /// like this one finds m_ConnectionPoint null.
        /// </summary>
        public void add_OnMouseDown(welrelix.scpax.interop.IPTxShTreeEvents_OnMouseDownEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnMouseDownDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first mouse-down helper equal to newDel, unadvises its cookie, and drops the
        /// connection point and the list when it was the only entry.
        /// </summary>
        public void remove_OnMouseDown(welrelix.scpax.interop.IPTxShTreeEvents_OnMouseDownEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnMouseDownDelegate != null) 
                                && eventSinkHelper.m_OnMouseDownDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-press handler subscription. The helper is created before Advise because Advise needs
        /// the sink object it registers.
        /// </summary>
        public void add_OnKeyPress(welrelix.scpax.interop.IPTxShTreeEvents_OnKeyPressEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnKeyPressDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace with list [key-press P] and a remove of a different delegate Q: count is 1, the
        /// field at i = 0 is non-null but P.Equals(Q) is false, and the loop ends with nothing
        /// removed and the connection point still set.
        /// </summary>
        public void remove_OnKeyPress(welrelix.scpax.interop.IPTxShTreeEvents_OnKeyPressEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnKeyPressDelegate != null) 
                                && eventSinkHelper.m_OnKeyPressDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-up handler subscription. Like the other add_ methods, it neither checks for nor
        /// merges with an existing equal handler.
        /// </summary>
        public void add_OnKeyUp(welrelix.scpax.interop.IPTxShTreeEvents_OnKeyUpEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnKeyUpDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvise uses the cookie saved on the matching helper, so each removal ends exactly the
        /// registration its add_ call created.
        /// </summary>
        public void remove_OnKeyUp(welrelix.scpax.interop.IPTxShTreeEvents_OnKeyUpEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnKeyUpDelegate != null) 
                                && eventSinkHelper.m_OnKeyUpDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-down handler subscription, storing newDel in m_OnKeyDownDelegate on a new advised
        /// helper.
        /// </summary>
        public void add_OnKeyDown(welrelix.scpax.interop.IPTxShTreeEvents_OnKeyDownEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnKeyDownDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After the last helper goes, the next subscription to any event, not only key-down, finds
        /// m_ConnectionPoint null and runs Init, which starts a new empty list.
        /// </summary>
        public void remove_OnKeyDown(welrelix.scpax.interop.IPTxShTreeEvents_OnKeyDownEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnKeyDownDelegate != null) 
                                && eventSinkHelper.m_OnKeyDownDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Delete-node handler subscription. The lock is held across Advise, so a slow COM call
        /// here delays every other add_ and remove_ call on this provider until it returns.
        /// </summary>
        public void add_OnDeleteNode(welrelix.scpax.interop.IPTxShTreeEvents_OnDeleteNodeEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnDeleteNodeDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one delete-node subscription. Helpers with a null m_OnDeleteNodeDelegate are
        /// passed over without calling Equals.
        /// </summary>
        public void remove_OnDeleteNode(welrelix.scpax.interop.IPTxShTreeEvents_OnDeleteNodeEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnDeleteNodeDelegate != null) 
                                && eventSinkHelper.m_OnDeleteNodeDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After-expand handler subscription through a new helper and cookie, appended at the end
        /// of the shared list.
        /// </summary>
        public void add_OnAfterExpand(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterExpandEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterExpandDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Index arithmetic: i stops at the first match, RemoveAt(i) moves later entries down by
        /// one, and the immediate break means the entry now at i is not examined in this call.
        /// </summary>
        public void remove_OnAfterExpand(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterExpandEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterExpandDelegate != null) 
                                && eventSinkHelper.m_OnAfterExpandDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Before-expand handler subscription. If Init throws, the exception leaves through the
        /// finally block, m_ConnectionPoint stays null, and the next add_ call tries the lookup
        /// again.
        /// </summary>
        public void add_OnBeforeExpand(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeExpandEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeExpandDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After a match, count - 1 helpers remain, and only a result of 0 resets the connection
        /// point and the list.
        /// </summary>
        public void remove_OnBeforeExpand(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeExpandEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeExpandDelegate != null) 
                                && eventSinkHelper.m_OnBeforeExpandDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After-collapse handler subscription. The helper goes to the end of the shared list, so
        /// remove_ scans reach it after all earlier subscriptions.
        /// </summary>
        public void add_OnAfterCollapse(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterCollapseEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterCollapseDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the earliest equal after-collapse helper and unadvises it; when no helpers
        /// exist, the method returns at once because count is 0.
        /// </summary>
        public void remove_OnAfterCollapse(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterCollapseEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterCollapseDelegate != null) 
                                && eventSinkHelper.m_OnAfterCollapseDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Before-collapse handler subscription, with its own Advise cookie stored on the new
        /// helper.
        /// </summary>
        public void add_OnBeforeCollapse(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeCollapseEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeCollapseDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same removal rule as the other remove_ methods: one match, one Unadvise, and a reset of
        /// both shared fields only when the list held just that helper.
        /// </summary>
        public void remove_OnBeforeCollapse(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeCollapseEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeCollapseDelegate != null) 
                                && eventSinkHelper.m_OnBeforeCollapseDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After-label-edit handler subscription; the new helper carries only this delegate and its
        /// cookie.
        /// </summary>
        public void add_OnAfterLabelEdit(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterLabelEditEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnAfterLabelEditDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace with list [after-label-edit A] and a remove of A: count is 1, the match at 0 is
        /// removed and unadvised, and the provider ends with both fields null.
        /// </summary>
        public void remove_OnAfterLabelEdit(welrelix.scpax.interop.IPTxShTreeEvents_OnAfterLabelEditEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnAfterLabelEditDelegate != null) 
                                && eventSinkHelper.m_OnAfterLabelEditDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Before-label-edit handler subscription, following the same Init, Advise, record and
        /// append order as the other add_ methods.
        /// </summary>
        public void add_OnBeforeLabelEdit(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeLabelEditEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = new welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out tempCookie);
                eventSinkHelper.m_dwCookie = tempCookie;
                eventSinkHelper.m_OnBeforeLabelEditDelegate = newDel;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes one before-label-edit handler under the instance lock; nothing changes when
        /// the list is null or holds no equal delegate.
        /// </summary>
        public void remove_OnBeforeLabelEdit(welrelix.scpax.interop.IPTxShTreeEvents_OnBeforeLabelEditEventHandler newDel)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
                for (
                int i = 0;
                (i < count);
                i = (i + 1))
                {
                    welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper eventSinkHelper = ((welrelix.scpax.interop.IPTxShTreeEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((eventSinkHelper.m_OnBeforeLabelEditDelegate != null) 
                                && eventSinkHelper.m_OnBeforeLabelEditDelegate.Equals(newDel)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Casts the given object to the connection point container; an object that does not
        /// support it makes the cast throw here. The constructor does no lookup itself; Init does
        /// that on the first subscription.
        /// </summary>
        public IPTxShTreeEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }

        /// <summary>
        /// Runs Finalize directly and then tells the garbage collector not to finalize this
        /// instance, so the finalizer is not run again later. Unlike add_ and remove_, it takes no
        /// lock.
        /// </summary>
        public void Dispose()
        {
            // Called before SuppressFinalize so that Finalize still runs once, even though the
            // collector skips it afterwards.
            Finalize();
            // Removes this instance from finalization by the garbage collector.
            System.GC.SuppressFinalize(this);
        }
    }
}
#pragma warning restore 0108
