/*
 * Connects the COM events of a wrapped object to .NET delegates. Each add_ accessor finds the
 * connection point through Init when none is active, creates a new IPTxShListEvents_SinkHelper and
 * registers it with Advise. It keeps that sink, with its cookie and the one handler it carries, in
 * a single list shared by every event kind. Each remove_ accessor finds the first sink whose
 * delegate for that event equals the handler, drops it from the list and calls Unadvise with its
 * cookie. If the list held exactly one sink before a removal, both the connection point and the
 * list go back to null, so the next add runs Init again. Every accessor holds the monitor on this
 * instance for its whole body, and the constructor only stores the container, so no COM call
 * happens before the first add.
 */
using System;
using System.Collections;

namespace welrelix.scpax.interop
{
	internal sealed partial class IPTxShListEvents_EventProvider : IPTxShListEvents_Event, System.IDisposable
	{
		/// <summary>
		/// Source of connection points, assigned only by the constructor and queried by Init each
		/// time the connection point has to be found again.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One list for the sinks of all event kinds together, so its count mixes, for example,
		/// OnClick and OnKeyUp subscriptions. It is null until the first add and null again after
		/// the last sink is removed.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// When this is null the next add runs Init first. Removing the last sink of any kind
		/// resets it to null together with the list.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
		
		/// <summary>
		/// Looks up the connection point for the event source interface identified by the GUID
		/// below, stores it and starts an empty sink list. If FindConnectionPoint throws, the
		/// exception reaches the calling add accessor and neither field is assigned, so the next
		/// add tries Init again.
		/// </summary>
		private void Init()
		{
			// Receives the connection point from FindConnectionPoint through its out parameter.
			System.Runtime.InteropServices.UCOMIConnectionPoint pLocalPoint = null;
			// memorize the sourceIID
			Guid gEventSourceGuid = new Guid(new byte[] { 0x35, 0x4c, 0xe2, 0xc8, 0xca, 0xe2, 0xd1, 0x11, 0x81, 0xa0, 0x0, 0x0, 0x21, 0x55, 0x93, 0x81 });
        
			// find the connection point
			m_ConnectionPointContainer.FindConnectionPoint(ref gEventSourceGuid, out pLocalPoint);

			// set the event source 
			m_ConnectionPoint = pLocalPoint;

			// A new empty list is made on every Init. Init only runs while m_ConnectionPoint is
			// null, and the last removal resets both fields together, so the list replaced here is
			// normally null as well.
			m_aEventSinkHelpers = new ArrayList();

		}
		/// <summary>
		/// Subscribes handler to OnAfterCheck by giving it a sink of its own. Adding the same
		/// handler twice creates two sinks and two Advise registrations, and it then takes two
		/// removals to undo them.
		/// </summary>
		public void add_OnAfterCheck(IPTxShListEvents_OnAfterCheckEventHandler handler)
		{
			// Locks on this instance so the Init step and the list update cannot interleave with
			// another add or remove on the same provider. The finally block releases the lock even
			// when Advise throws.
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				// This is null before the first subscription and after the last one is removed. In
				// both cases Init finds the connection point again and creates a new list.
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				// Registers the sink with the COM source, and the returned cookie is the value
				// Unadvise takes later to end this registration. If Advise throws, the sink is
				// never added to the list, so the list and the connection point stay as they were.
				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				// Kept on the sink so remove_OnAfterCheck can pass it back to Unadvise.
				sinkHelper.m_dwCookie = cookie;
				// Only this one delegate field of the sink is set here, which is what lets each
				// remove accessor check just the field for its own event.
				sinkHelper.m_OnAfterCheckDelegate = handler;

				// Appended last, so only sinks that have already been advised and hold their
				// cookie appear in the list.
				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes the first sink whose OnAfterCheck delegate equals handler. Delegate
		/// equality compares target and method, so a new delegate built from the same method and
		/// target still matches. If no sink matches, or nothing was ever added, nothing changes.
		/// </summary>
		public void remove_OnAfterCheck(IPTxShListEvents_OnAfterCheckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				// The count is read once, before the loop; a null list gives 0 and skips the loop
				// entirely. The loop stops with break right after its one RemoveAt, so the
				// captured count never runs past the shortened list.
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					// Sinks created for other events leave this field null and are skipped. A sink
					// added with a null handler is not matched here either.
					if ( (tempSinkHelper.m_OnAfterCheckDelegate != null) && tempSinkHelper.m_OnAfterCheckDelegate.Equals(handler))
					{
						// The sink leaves the list before Unadvise runs, so if Unadvise throws,
						// the sink is already gone from the list and its cookie can no longer be
						// reached from here.
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						// Count is the size before RemoveAt, so 1 means the list is now empty.
						// Example: with one OnClick sink and one OnAfterCheck sink, removing the
						// OnAfterCheck one sees Count 2 and keeps the connection point; removing
						// the OnClick one afterwards sees Count 1 and resets both fields.
						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

						// Only the first match is removed, so a handler added twice needs a second
						// call.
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
		/// Same steps as add_OnAfterCheck, but the handler goes into the OnBeforeCheck field. The
		/// sink shares the one list and connection point with every other event kind, so while it
		/// exists it also keeps that connection point for them.
		/// </summary>
		public void add_OnBeforeCheck(IPTxShListEvents_OnBeforeCheckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				// Only the OnBeforeCheck field is set, which lets remove_OnBeforeCheck tell this
				// sink apart from sinks for other events.
				sinkHelper.m_OnBeforeCheckDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Searches the shared list for the first sink whose OnBeforeCheck delegate equals handler
		/// and ends its registration with that sink's own cookie. The connection point is dropped
		/// only if that sink was the last one of any kind.
		/// </summary>
		public void remove_OnBeforeCheck(IPTxShListEvents_OnBeforeCheckEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeCheckDelegate != null) && tempSinkHelper.m_OnBeforeCheckDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						// Whether this resets the fields depends on the sinks of all event kinds,
						// not only the OnBeforeCheck ones.
						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Each call makes its own Advise registration, so N handlers on OnOleCompleteDrag mean N
		/// sinks holding N cookies rather than one sink calling many handlers.
		/// </summary>
		public void add_OnOleCompleteDrag(IPTxShListEvents_OnOleCompleteDragEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				// The null check above has run by now, so m_ConnectionPoint is set here; if Init
				// threw, this line is never reached.
				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnOleCompleteDragDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Matches on the OnOleCompleteDrag field only. Sinks made for any other event leave that
		/// field null and are passed over.
		/// </summary>
		public void remove_OnOleCompleteDrag(IPTxShListEvents_OnOleCompleteDragEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnOleCompleteDragDelegate != null) && tempSinkHelper.m_OnOleCompleteDragDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						// The cookie saved at add time tells the source which of the possibly many
						// registrations on this connection point to end.
						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnOleGiveFeedback. The lock is taken before the null check, so two first
		/// subscriptions at the same time cannot both run Init and replace each other's list.
		/// </summary>
		public void add_OnOleGiveFeedback(IPTxShListEvents_OnOleGiveFeedbackEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnOleGiveFeedbackDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Calling this with a handler that was never added, or after everything was removed,
		/// changes no state: the loop either finds no match or does not run.
		/// </summary>
		public void remove_OnOleGiveFeedback(IPTxShListEvents_OnOleGiveFeedbackEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnOleGiveFeedbackDelegate != null) && tempSinkHelper.m_OnOleGiveFeedbackDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						// Example: with three sinks in all, this removal sees Count 3 and leaves
						// two, so the connection point is kept. Only a removal that starts from
						// Count 1 sets the fields to null.
						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnOleStartDrag. Repeated adds are not merged into one delegate; each
		/// becomes a separate list entry that is found and removed on its own.
		/// </summary>
		public void add_OnOleStartDrag(IPTxShListEvents_OnOleStartDragEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnOleStartDragDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Removes at most one OnOleStartDrag subscription per call. Sinks are appended in add
		/// order and the scan starts at index 0, so the earliest sink holding an equal delegate is
		/// the one removed.
		/// </summary>
		public void remove_OnOleStartDrag(IPTxShListEvents_OnOleStartDragEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnOleStartDragDelegate != null) && tempSinkHelper.m_OnOleStartDragDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnOleDragDrop in the usual order: make sure the connection point exists,
		/// Advise a new sink, record the cookie and handler, then append the sink.
		/// </summary>
		public void add_OnOleDragDrop(IPTxShListEvents_OnOleDragDropEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnOleDragDropDelegate = handler;

				// The list is the only place this registration is recorded on the .NET side; a
				// sink that is not in it cannot be unadvised through these accessors.
				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnOleDragDrop handler. The RemoveAt by index holds because it runs
		/// once, with the loop's current index, and the loop ends straight after.
		/// </summary>
		public void remove_OnOleDragDrop(IPTxShListEvents_OnOleDragDropEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnOleDragDropDelegate != null) && tempSinkHelper.m_OnOleDragDropDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnOleDragOver. The cookie's starting 0 is replaced by the value Advise
		/// writes to its out parameter.
		/// </summary>
		public void add_OnOleDragOver(IPTxShListEvents_OnOleDragOverEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnOleDragOverDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes the earliest matching OnOleDragOver handler. If no sinks of any kind
		/// remain, it drops the connection point so the next add looks it up again.
		/// </summary>
		public void remove_OnOleDragOver(IPTxShListEvents_OnOleDragOverEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnOleDragOverDelegate != null) && tempSinkHelper.m_OnOleDragOverDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnItemContextMenu. The new sink gets only its m_OnItemContextMenuDelegate
		/// field, and its other delegate fields are left unset.
		/// </summary>
		public void add_OnItemContextMenu(IPTxShListEvents_OnItemContextMenuEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnItemContextMenuDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnItemContextMenu handler. The finally block releases the lock on every
		/// path, including a throw from Unadvise.
		/// </summary>
		public void remove_OnItemContextMenu(IPTxShListEvents_OnItemContextMenuEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnItemContextMenuDelegate != null) && tempSinkHelper.m_OnItemContextMenuDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnAfterShellMenuSelection. Because Init runs only while m_ConnectionPoint
		/// is null, the GUID lookup happens once while subscriptions are active, not once per
		/// handler.
		/// </summary>
		public void add_OnAfterShellMenuSelection(IPTxShListEvents_OnAfterShellMenuSelectionEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnAfterShellMenuSelectionDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Removes the earliest OnAfterShellMenuSelection sink whose delegate equals handler. Equal
		/// means the same method on the same target instance, not just the same delegate type.
		/// </summary>
		public void remove_OnAfterShellMenuSelection(IPTxShListEvents_OnAfterShellMenuSelectionEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnAfterShellMenuSelectionDelegate != null) && tempSinkHelper.m_OnAfterShellMenuSelectionDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeShellMenuPopup. The new sink is advised on the same connection
		/// point that every other subscribed event uses.
		/// </summary>
		public void add_OnBeforeShellMenuPopup(IPTxShListEvents_OnBeforeShellMenuPopupEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeShellMenuPopupDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnBeforeShellMenuPopup handler. A later call with the same handler
		/// finds the next equal sink, if there is one.
		/// </summary>
		public void remove_OnBeforeShellMenuPopup(IPTxShListEvents_OnBeforeShellMenuPopupEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeShellMenuPopupDelegate != null) && tempSinkHelper.m_OnBeforeShellMenuPopupDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnAfterFill. The sink is advised before its delegate is stored, and it
		/// joins the list only after both values are set.
		/// </summary>
		public void add_OnAfterFill(IPTxShListEvents_OnAfterFillEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnAfterFillDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnAfterFill handler. Trace: the list holds an OnMouseMove sink and then
		/// an OnAfterFill sink; Count is 2, the match is at index 1, RemoveAt leaves one sink and
		/// the connection point stays.
		/// </summary>
		public void remove_OnAfterFill(IPTxShListEvents_OnAfterFillEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnAfterFillDelegate != null) && tempSinkHelper.m_OnAfterFillDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeFill through its own sink and Advise call. It shares nothing with
		/// an earlier OnBeforeFill subscription except the connection point and the list.
		/// </summary>
		public void add_OnBeforeFill(IPTxShListEvents_OnBeforeFillEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeFillDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes the earliest equal OnBeforeFill handler. If no sink matches, the list, the
		/// connection point and the COM registrations are left as they were.
		/// </summary>
		public void remove_OnBeforeFill(IPTxShListEvents_OnBeforeFillEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeFillDelegate != null) && tempSinkHelper.m_OnBeforeFillDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeOpen, first finding the connection point through Init if
		/// m_ConnectionPoint is null.
		/// </summary>
		public void add_OnBeforeOpen(IPTxShListEvents_OnBeforeOpenEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeOpenDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnBeforeOpen handler. It is the sink's cookie, not the handler, that
		/// the COM side uses to end the registration.
		/// </summary>
		public void remove_OnBeforeOpen(IPTxShListEvents_OnBeforeOpenEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeOpenDelegate != null) && tempSinkHelper.m_OnBeforeOpenDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnAfterStateChange. The whole add, including any Init, runs under the
		/// instance lock.
		/// </summary>
		public void add_OnAfterStateChange(IPTxShListEvents_OnAfterStateChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnAfterStateChangeDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnAfterStateChange handler. If it was the only sink left,
		/// m_ConnectionPoint and the list become null together, so the single null check in the add
		/// accessors is enough.
		/// </summary>
		public void remove_OnAfterStateChange(IPTxShListEvents_OnAfterStateChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnAfterStateChangeDelegate != null) && tempSinkHelper.m_OnAfterStateChangeDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeStateChange with its own sink, which holds its cookie and is
		/// appended to the end of the shared list.
		/// </summary>
		public void add_OnBeforeStateChange(IPTxShListEvents_OnBeforeStateChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeStateChangeDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnBeforeStateChange handler by a linear search, so the cost grows with
		/// the total number of sinks of all kinds.
		/// </summary>
		public void remove_OnBeforeStateChange(IPTxShListEvents_OnBeforeStateChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeStateChangeDelegate != null) && tempSinkHelper.m_OnBeforeStateChangeDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnAfterSelectionChange. Adding N handlers here makes the shared list N
		/// entries longer, so that many more removals come before the reset done when the size was
		/// 1.
		/// </summary>
		public void add_OnAfterSelectionChange(IPTxShListEvents_OnAfterSelectionChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnAfterSelectionChangeDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnAfterSelectionChange handler. Sinks of other kinds earlier in the
		/// list are checked and skipped, because this field is null on them.
		/// </summary>
		public void remove_OnAfterSelectionChange(IPTxShListEvents_OnAfterSelectionChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnAfterSelectionChangeDelegate != null) && tempSinkHelper.m_OnAfterSelectionChangeDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeSelectionChange, storing the handler only in that field so that
		/// only remove_OnBeforeSelectionChange can find this sink.
		/// </summary>
		public void add_OnBeforeSelectionChange(IPTxShListEvents_OnBeforeSelectionChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeSelectionChangeDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnBeforeSelectionChange handler. When the list is null, meaning no
		/// sinks exist, the call only takes and releases the lock.
		/// </summary>
		public void remove_OnBeforeSelectionChange(IPTxShListEvents_OnBeforeSelectionChangeEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeSelectionChangeDelegate != null) && tempSinkHelper.m_OnBeforeSelectionChangeDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnFolderChanged. If Advise throws, the exception leaves the method after
		/// the lock is released, and no sink is recorded.
		/// </summary>
		public void add_OnFolderChanged(IPTxShListEvents_OnFolderChangedEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnFolderChangedDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnFolderChanged handler; the break after the match means only the first
		/// equal delegate is removed.
		/// </summary>
		public void remove_OnFolderChanged(IPTxShListEvents_OnFolderChangedEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnFolderChangedDelegate != null) && tempSinkHelper.m_OnFolderChangedDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnPopupHint through a new sink and its own Advise registration on the
		/// shared connection point.
		/// </summary>
		public void add_OnPopupHint(IPTxShListEvents_OnPopupHintEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnPopupHintDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnPopupHint handler. Removals need not follow add order, since a sink
		/// at any index can be removed.
		/// </summary>
		public void remove_OnPopupHint(IPTxShListEvents_OnPopupHintEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnPopupHintDelegate != null) && tempSinkHelper.m_OnPopupHintDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnDeleteItem. The connection point found by Init is reused until every
		/// sink has been removed.
		/// </summary>
		public void add_OnDeleteItem(IPTxShListEvents_OnDeleteItemEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnDeleteItemDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnDeleteItem handler and ends its COM registration with the cookie
		/// saved when it was added.
		/// </summary>
		public void remove_OnDeleteItem(IPTxShListEvents_OnDeleteItemEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnDeleteItemDelegate != null) && tempSinkHelper.m_OnDeleteItemDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnMouseUp with a sink of its own. Its lifetime is separate from
		/// OnMouseMove and OnMouseDown subscriptions, apart from the shared rule that resets the
		/// connection point.
		/// </summary>
		public void add_OnMouseUp(IPTxShListEvents_OnMouseUpEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnMouseUpDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnMouseUp handler. An OnMouseDown or OnMouseMove subscription to the
		/// same method is stored in a different field, so it is not touched.
		/// </summary>
		public void remove_OnMouseUp(IPTxShListEvents_OnMouseUpEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnMouseUpDelegate != null) && tempSinkHelper.m_OnMouseUpDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnMouseMove; each add makes one Advise call on the COM source.
		/// </summary>
		public void add_OnMouseMove(IPTxShListEvents_OnMouseMoveEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnMouseMoveDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnMouseMove handler. The lock is held across Unadvise, so other adds
		/// and removes on this provider wait until it returns.
		/// </summary>
		public void remove_OnMouseMove(IPTxShListEvents_OnMouseMoveEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnMouseMoveDelegate != null) && tempSinkHelper.m_OnMouseMoveDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnMouseDown, setting up the connection point and the list if
		/// m_ConnectionPoint is null.
		/// </summary>
		public void add_OnMouseDown(IPTxShListEvents_OnMouseDownEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnMouseDownDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnMouseDown handler. When the list had one entry before the removal,
		/// the provider is back in the state the constructor left it in, with only the container
		/// set.
		/// </summary>
		public void remove_OnMouseDown(IPTxShListEvents_OnMouseDownEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnMouseDownDelegate != null) && tempSinkHelper.m_OnMouseDownDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnAfterLabelEdit by appending a newly advised sink that holds its cookie
		/// and this handler.
		/// </summary>
		public void add_OnAfterLabelEdit(IPTxShListEvents_OnAfterLabelEditEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnAfterLabelEditDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnAfterLabelEdit handler; a handler that was never added here leaves
		/// everything unchanged.
		/// </summary>
		public void remove_OnAfterLabelEdit(IPTxShListEvents_OnAfterLabelEditEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnAfterLabelEditDelegate != null) && tempSinkHelper.m_OnAfterLabelEditDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeLabelEdit. The same method may also be subscribed to other events,
		/// each through a separate sink.
		/// </summary>
		public void add_OnBeforeLabelEdit(IPTxShListEvents_OnBeforeLabelEditEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeLabelEditDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnBeforeLabelEdit handler, matching only sinks whose OnBeforeLabelEdit
		/// field is set and equal to it.
		/// </summary>
		public void remove_OnBeforeLabelEdit(IPTxShListEvents_OnBeforeLabelEditEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeLabelEditDelegate != null) && tempSinkHelper.m_OnBeforeLabelEditDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnKeyPress. The shared list keeps the sink, and with it the handler,
		/// reachable until a matching remove.
		/// </summary>
		public void add_OnKeyPress(IPTxShListEvents_OnKeyPressEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnKeyPressDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnKeyPress handler. The count was taken before RemoveAt, which is why
		/// the test for the last handler compares with 1 rather than 0.
		/// </summary>
		public void remove_OnKeyPress(IPTxShListEvents_OnKeyPressEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnKeyPressDelegate != null) && tempSinkHelper.m_OnKeyPressDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnKeyUp with one Advise registration for this handler alone.
		/// </summary>
		public void add_OnKeyUp(IPTxShListEvents_OnKeyUpEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnKeyUpDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnKeyUp handler; two equal handlers added earlier need two calls to
		/// remove both sinks.
		/// </summary>
		public void remove_OnKeyUp(IPTxShListEvents_OnKeyUpEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnKeyUpDelegate != null) && tempSinkHelper.m_OnKeyUpDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnKeyDown, reusing the current connection point, or running Init to find
		/// it again if m_ConnectionPoint is null.
		/// </summary>
		public void add_OnKeyDown(IPTxShListEvents_OnKeyDownEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnKeyDownDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnKeyDown handler, taking its sink out of the list before ending its
		/// registration with Unadvise.
		/// </summary>
		public void remove_OnKeyDown(IPTxShListEvents_OnKeyDownEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnKeyDownDelegate != null) && tempSinkHelper.m_OnKeyDownDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnDblClick. Its sink is separate from any OnClick sink, even when both
		/// hold handlers on the same object.
		/// </summary>
		public void add_OnDblClick(IPTxShListEvents_OnDblClickEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnDblClickDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnDblClick handler; OnClick sinks leave this field null and are
		/// skipped.
		/// </summary>
		public void remove_OnDblClick(IPTxShListEvents_OnDblClickEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnDblClickDelegate != null) && tempSinkHelper.m_OnDblClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnClick through a dedicated sink appended to the shared list.
		/// </summary>
		public void add_OnClick(IPTxShListEvents_OnClickEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnClickDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnClick handler. If it was the only sink left, the connection point
		/// reference is dropped and the next add calls Init again.
		/// </summary>
		public void remove_OnClick(IPTxShListEvents_OnClickEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnClickDelegate != null) && tempSinkHelper.m_OnClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnAfterAddItem; the handler is recorded only after Advise has returned a
		/// cookie.
		/// </summary>
		public void add_OnAfterAddItem(IPTxShListEvents_OnAfterAddItemEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnAfterAddItemDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnAfterAddItem handler, found by delegate equality in the
		/// OnAfterAddItem field.
		/// </summary>
		public void remove_OnAfterAddItem(IPTxShListEvents_OnAfterAddItemEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnAfterAddItemDelegate != null) && tempSinkHelper.m_OnAfterAddItemDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Subscribes to OnBeforeAddItem under the instance lock, running Init first if
		/// m_ConnectionPoint is null.
		/// </summary>
		public void add_OnBeforeAddItem(IPTxShListEvents_OnBeforeAddItemEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				if(m_ConnectionPoint==null)
					Init();

				IPTxShListEvents_SinkHelper sinkHelper = new IPTxShListEvents_SinkHelper();

				int cookie = 0;

				m_ConnectionPoint.Advise(sinkHelper,out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeforeAddItemDelegate = handler;

				m_aEventSinkHelpers.Add(sinkHelper);

			}
			finally 
			{
				System.Threading.Monitor.Exit(this);
			}

		}

		/// <summary>
		/// Unsubscribes one OnBeforeAddItem handler. As with every remove accessor, a handler that
		/// is not found changes nothing, and the first match ends the search.
		/// </summary>
		public void remove_OnBeforeAddItem(IPTxShListEvents_OnBeforeAddItemEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);

			try 
			{ 
				int Count;
				Count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

				// search the ArrayList for our handler 
				for(int i = 0;(i < Count);(i )++)
				{
					IPTxShListEvents_SinkHelper tempSinkHelper = (IPTxShListEvents_SinkHelper)(m_aEventSinkHelpers[i]);

					if ( (tempSinkHelper.m_OnBeforeAddItemDelegate != null) && tempSinkHelper.m_OnBeforeAddItemDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);

						m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);

						if(Count==1) // if this is the last handler 
						{
							// last handler so clean up
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}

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
		/// Casts the given object to the connection point container interface, so an object that
		/// does not implement it fails here with InvalidCastException. No lookup or Advise happens
		/// until the first add.
		/// </summary>
		public IPTxShListEvents_EventProvider(Object objectWithPoints)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)(objectWithPoints);			
		}

		public void Dispose()
		{
			// Runs the finalization logic directly, then GC.SuppressFinalize keeps the runtime
			// from running it a second time for this instance.
			Finalize();
			GC.SuppressFinalize(this);
		}

	} // IPTxShListEvents_EventProvider
}
