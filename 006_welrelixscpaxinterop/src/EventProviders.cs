/*
 * Connects three COM event interfaces (group, shell list and shell tree) to their event providers
 * by implementing each provider's _Event interface explicitly. Every interface event hands the
 * subscriber's delegate unchanged to a matching add_ or remove_ method on the same provider, so
 * subscribing through the interface and calling those methods directly lead to the same
 * bookkeeping. Each provider also has a private Finalize that works on the shared
 * m_ConnectionPoint and m_aEventSinkHelpers fields under a lock on the instance. It unadvises by
 * the cookies stored in the sink helpers, then clears both fields. The three classes share one
 * shape and differ only in interface, sink-helper type and event set.
 */
namespace welrelix.scpax.interop
{
    // The event providers' other halves: each event of the _Event interface goes to the
    // provider's add_ and remove_ methods, and Finalize unadvises every sink still connected.
    internal sealed partial class IPTxGroupEvents_EventProvider
    {
        /// <summary>
        /// Because the implementation is explicit, these events are reached only through an
        /// IPTxGroupEvents_Event reference. The delegate passed to add_OnClick and remove_OnClick
        /// is the caller's own instance, so any equality test those methods use sees exactly what
        /// was subscribed.
        /// </summary>
        event IPTxGroupEvents_OnClickEventHandler IPTxGroupEvents_Event.OnClick { add { add_OnClick(value); } remove { remove_OnClick(value); } }
        event IPTxGroupEvents_OnDblClickEventHandler IPTxGroupEvents_Event.OnDblClick { add { add_OnDblClick(value); } remove { remove_OnDblClick(value); } }
        /// <summary>
        /// Every event of the interface needs its own line naming its add_ and remove_ pair. If the
        /// interface gains an event and no line is added here, the class no longer implements the
        /// interface and the build fails.
        /// </summary>
        event IPTxGroupEvents_OnMouseDownEventHandler IPTxGroupEvents_Event.OnMouseDown { add { add_OnMouseDown(value); } remove { remove_OnMouseDown(value); } }
        event IPTxGroupEvents_OnMouseMoveEventHandler IPTxGroupEvents_Event.OnMouseMove { add { add_OnMouseMove(value); } remove { remove_OnMouseMove(value); } }
        event IPTxGroupEvents_OnMouseUpEventHandler IPTxGroupEvents_Event.OnMouseUp { add { add_OnMouseUp(value); } remove { remove_OnMouseUp(value); } }

        /// <summary>
        /// Takes no arguments and returns nothing. All its effect is on the two shared fields and
        /// on the connection point's list of advised sinks.
        /// </summary>
        private void Finalize()
        {
            // The lock is held for the whole loop and the reset. Code that also locks on this
            // instance therefore cannot change the list while it is enumerated, and an ArrayList
            // enumerator throws InvalidOperationException if the list changes mid-loop.
            lock (this)
            {
                // A null connection point means nothing is connected, either because nothing was
                // ever subscribed or because this method already ran. Returning here also keeps
                // the loop from enumerating a null list.
                if (m_ConnectionPoint == null) return;
                // Each sink is detached by its own cookie, in list order. For example, helpers
                // holding cookies 5, 6 and 7 lead to Unadvise(5), then Unadvise(6), then
                // Unadvise(7). If one Unadvise throws, the exception leaves the lock, later sinks
                // stay advised and both fields keep their values.
                foreach (IPTxGroupEvents_SinkHelper sink in m_aEventSinkHelpers) m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                // The fields are cleared only after the loop, because every Unadvise call above
                // needs the connection point. Once it is null, a second call returns at the check
                // above.
                m_ConnectionPoint = null;
                // The list is dropped together with the connection point, so the null check above
                // covers both fields.
                m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class IPTxShListEvents_EventProvider
    {
        /// <summary>
        /// Uses the same one-to-one forwarding as the group provider, over a larger event set.
        /// Before and After events are forwarded independently, and nothing here ties the two
        /// halves of a pair together.
        /// </summary>
        event IPTxShListEvents_OnBeforeAddItemEventHandler IPTxShListEvents_Event.OnBeforeAddItem { add { add_OnBeforeAddItem(value); } remove { remove_OnBeforeAddItem(value); } }
        event IPTxShListEvents_OnAfterAddItemEventHandler IPTxShListEvents_Event.OnAfterAddItem { add { add_OnAfterAddItem(value); } remove { remove_OnAfterAddItem(value); } }
        event IPTxShListEvents_OnClickEventHandler IPTxShListEvents_Event.OnClick { add { add_OnClick(value); } remove { remove_OnClick(value); } }
        event IPTxShListEvents_OnDblClickEventHandler IPTxShListEvents_Event.OnDblClick { add { add_OnDblClick(value); } remove { remove_OnDblClick(value); } }
        event IPTxShListEvents_OnKeyDownEventHandler IPTxShListEvents_Event.OnKeyDown { add { add_OnKeyDown(value); } remove { remove_OnKeyDown(value); } }
        event IPTxShListEvents_OnKeyUpEventHandler IPTxShListEvents_Event.OnKeyUp { add { add_OnKeyUp(value); } remove { remove_OnKeyUp(value); } }
        event IPTxShListEvents_OnKeyPressEventHandler IPTxShListEvents_Event.OnKeyPress { add { add_OnKeyPress(value); } remove { remove_OnKeyPress(value); } }
        event IPTxShListEvents_OnBeforeLabelEditEventHandler IPTxShListEvents_Event.OnBeforeLabelEdit { add { add_OnBeforeLabelEdit(value); } remove { remove_OnBeforeLabelEdit(value); } }
        event IPTxShListEvents_OnAfterLabelEditEventHandler IPTxShListEvents_Event.OnAfterLabelEdit { add { add_OnAfterLabelEdit(value); } remove { remove_OnAfterLabelEdit(value); } }
        event IPTxShListEvents_OnMouseDownEventHandler IPTxShListEvents_Event.OnMouseDown { add { add_OnMouseDown(value); } remove { remove_OnMouseDown(value); } }
        event IPTxShListEvents_OnMouseMoveEventHandler IPTxShListEvents_Event.OnMouseMove { add { add_OnMouseMove(value); } remove { remove_OnMouseMove(value); } }
        event IPTxShListEvents_OnMouseUpEventHandler IPTxShListEvents_Event.OnMouseUp { add { add_OnMouseUp(value); } remove { remove_OnMouseUp(value); } }
        event IPTxShListEvents_OnDeleteItemEventHandler IPTxShListEvents_Event.OnDeleteItem { add { add_OnDeleteItem(value); } remove { remove_OnDeleteItem(value); } }
        event IPTxShListEvents_OnPopupHintEventHandler IPTxShListEvents_Event.OnPopupHint { add { add_OnPopupHint(value); } remove { remove_OnPopupHint(value); } }
        event IPTxShListEvents_OnFolderChangedEventHandler IPTxShListEvents_Event.OnFolderChanged { add { add_OnFolderChanged(value); } remove { remove_OnFolderChanged(value); } }
        event IPTxShListEvents_OnBeforeSelectionChangeEventHandler IPTxShListEvents_Event.OnBeforeSelectionChange { add { add_OnBeforeSelectionChange(value); } remove { remove_OnBeforeSelectionChange(value); } }
        event IPTxShListEvents_OnAfterSelectionChangeEventHandler IPTxShListEvents_Event.OnAfterSelectionChange { add { add_OnAfterSelectionChange(value); } remove { remove_OnAfterSelectionChange(value); } }
        event IPTxShListEvents_OnBeforeStateChangeEventHandler IPTxShListEvents_Event.OnBeforeStateChange { add { add_OnBeforeStateChange(value); } remove { remove_OnBeforeStateChange(value); } }
        event IPTxShListEvents_OnAfterStateChangeEventHandler IPTxShListEvents_Event.OnAfterStateChange { add { add_OnAfterStateChange(value); } remove { remove_OnAfterStateChange(value); } }
        event IPTxShListEvents_OnBeforeOpenEventHandler IPTxShListEvents_Event.OnBeforeOpen { add { add_OnBeforeOpen(value); } remove { remove_OnBeforeOpen(value); } }
        event IPTxShListEvents_OnBeforeFillEventHandler IPTxShListEvents_Event.OnBeforeFill { add { add_OnBeforeFill(value); } remove { remove_OnBeforeFill(value); } }
        event IPTxShListEvents_OnAfterFillEventHandler IPTxShListEvents_Event.OnAfterFill { add { add_OnAfterFill(value); } remove { remove_OnAfterFill(value); } }
        event IPTxShListEvents_OnBeforeShellMenuPopupEventHandler IPTxShListEvents_Event.OnBeforeShellMenuPopup { add { add_OnBeforeShellMenuPopup(value); } remove { remove_OnBeforeShellMenuPopup(value); } }
        event IPTxShListEvents_OnAfterShellMenuSelectionEventHandler IPTxShListEvents_Event.OnAfterShellMenuSelection { add { add_OnAfterShellMenuSelection(value); } remove { remove_OnAfterShellMenuSelection(value); } }
        /// <summary>
        /// Each line must name the interface's own event. Here it is OnItemContextMenu, while the
        /// tree provider below maps OnNodeContextMenu.
        /// </summary>
        event IPTxShListEvents_OnItemContextMenuEventHandler IPTxShListEvents_Event.OnItemContextMenu { add { add_OnItemContextMenu(value); } remove { remove_OnItemContextMenu(value); } }
        /// <summary>
        /// The OLE drag events are forwarded like the rest, and only the delegate passes through
        /// this class. Whatever arguments those handlers receive comes from their delegate types.
        /// </summary>
        event IPTxShListEvents_OnOleDragOverEventHandler IPTxShListEvents_Event.OnOleDragOver { add { add_OnOleDragOver(value); } remove { remove_OnOleDragOver(value); } }
        event IPTxShListEvents_OnOleDragDropEventHandler IPTxShListEvents_Event.OnOleDragDrop { add { add_OnOleDragDrop(value); } remove { remove_OnOleDragDrop(value); } }
        event IPTxShListEvents_OnOleStartDragEventHandler IPTxShListEvents_Event.OnOleStartDrag { add { add_OnOleStartDrag(value); } remove { remove_OnOleStartDrag(value); } }
        event IPTxShListEvents_OnOleGiveFeedbackEventHandler IPTxShListEvents_Event.OnOleGiveFeedback { add { add_OnOleGiveFeedback(value); } remove { remove_OnOleGiveFeedback(value); } }
        event IPTxShListEvents_OnOleCompleteDragEventHandler IPTxShListEvents_Event.OnOleCompleteDrag { add { add_OnOleCompleteDrag(value); } remove { remove_OnOleCompleteDrag(value); } }
        event IPTxShListEvents_OnBeforeCheckEventHandler IPTxShListEvents_Event.OnBeforeCheck { add { add_OnBeforeCheck(value); } remove { remove_OnBeforeCheck(value); } }
        event IPTxShListEvents_OnAfterCheckEventHandler IPTxShListEvents_Event.OnAfterCheck { add { add_OnAfterCheck(value); } remove { remove_OnAfterCheck(value); } }

        /// <summary>
        /// Same teardown as the group provider, over the list provider's own connection point and
        /// helpers.
        /// </summary>
        private void Finalize()
        {
            // Locks on the instance for the same reason as in the group provider: the list must
            // not change while it is being enumerated.
            lock (this)
            {
                // A provider with no connection returns at once, so repeated calls are harmless.
                if (m_ConnectionPoint == null) return;
                // The foreach casts every element to IPTxShListEvents_SinkHelper. An element of
                // any other type throws InvalidCastException before that sink is unadvised.
                foreach (IPTxShListEvents_SinkHelper sink in m_aEventSinkHelpers) m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                // Cleared after every cookie has been unadvised, so the loop always has a
                // connection point to call.
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class IPTxShTreeEvents_EventProvider
    {
        /// <summary>
        /// The tree provider maps its own event set by the same pattern, including node-specific
        /// events such as OnDeleteNode and OnNodeContextMenu.
        /// </summary>
        event IPTxShTreeEvents_OnBeforeLabelEditEventHandler IPTxShTreeEvents_Event.OnBeforeLabelEdit { add { add_OnBeforeLabelEdit(value); } remove { remove_OnBeforeLabelEdit(value); } }
        event IPTxShTreeEvents_OnAfterLabelEditEventHandler IPTxShTreeEvents_Event.OnAfterLabelEdit { add { add_OnAfterLabelEdit(value); } remove { remove_OnAfterLabelEdit(value); } }
        event IPTxShTreeEvents_OnBeforeCollapseEventHandler IPTxShTreeEvents_Event.OnBeforeCollapse { add { add_OnBeforeCollapse(value); } remove { remove_OnBeforeCollapse(value); } }
        event IPTxShTreeEvents_OnAfterCollapseEventHandler IPTxShTreeEvents_Event.OnAfterCollapse { add { add_OnAfterCollapse(value); } remove { remove_OnAfterCollapse(value); } }
        /// <summary>
        /// Expand and collapse come in Before and After forms. Each form is a separate interface
        /// event with its own add_ and remove_ pair.
        /// </summary>
        event IPTxShTreeEvents_OnBeforeExpandEventHandler IPTxShTreeEvents_Event.OnBeforeExpand { add { add_OnBeforeExpand(value); } remove { remove_OnBeforeExpand(value); } }
        event IPTxShTreeEvents_OnAfterExpandEventHandler IPTxShTreeEvents_Event.OnAfterExpand { add { add_OnAfterExpand(value); } remove { remove_OnAfterExpand(value); } }
        event IPTxShTreeEvents_OnDeleteNodeEventHandler IPTxShTreeEvents_Event.OnDeleteNode { add { add_OnDeleteNode(value); } remove { remove_OnDeleteNode(value); } }
        event IPTxShTreeEvents_OnKeyDownEventHandler IPTxShTreeEvents_Event.OnKeyDown { add { add_OnKeyDown(value); } remove { remove_OnKeyDown(value); } }
        event IPTxShTreeEvents_OnKeyUpEventHandler IPTxShTreeEvents_Event.OnKeyUp { add { add_OnKeyUp(value); } remove { remove_OnKeyUp(value); } }
        event IPTxShTreeEvents_OnKeyPressEventHandler IPTxShTreeEvents_Event.OnKeyPress { add { add_OnKeyPress(value); } remove { remove_OnKeyPress(value); } }
        event IPTxShTreeEvents_OnMouseDownEventHandler IPTxShTreeEvents_Event.OnMouseDown { add { add_OnMouseDown(value); } remove { remove_OnMouseDown(value); } }
        event IPTxShTreeEvents_OnMouseMoveEventHandler IPTxShTreeEvents_Event.OnMouseMove { add { add_OnMouseMove(value); } remove { remove_OnMouseMove(value); } }
        event IPTxShTreeEvents_OnMouseUpEventHandler IPTxShTreeEvents_Event.OnMouseUp { add { add_OnMouseUp(value); } remove { remove_OnMouseUp(value); } }
        event IPTxShTreeEvents_OnClickEventHandler IPTxShTreeEvents_Event.OnClick { add { add_OnClick(value); } remove { remove_OnClick(value); } }
        event IPTxShTreeEvents_OnDblClickEventHandler IPTxShTreeEvents_Event.OnDblClick { add { add_OnDblClick(value); } remove { remove_OnDblClick(value); } }
        event IPTxShTreeEvents_OnBeforeAddItemEventHandler IPTxShTreeEvents_Event.OnBeforeAddItem { add { add_OnBeforeAddItem(value); } remove { remove_OnBeforeAddItem(value); } }
        event IPTxShTreeEvents_OnAfterAddItemEventHandler IPTxShTreeEvents_Event.OnAfterAddItem { add { add_OnAfterAddItem(value); } remove { remove_OnAfterAddItem(value); } }
        event IPTxShTreeEvents_OnPopupHintEventHandler IPTxShTreeEvents_Event.OnPopupHint { add { add_OnPopupHint(value); } remove { remove_OnPopupHint(value); } }
        event IPTxShTreeEvents_OnBeforeSelChangeEventHandler IPTxShTreeEvents_Event.OnBeforeSelChange { add { add_OnBeforeSelChange(value); } remove { remove_OnBeforeSelChange(value); } }
        event IPTxShTreeEvents_OnAfterSelChangeEventHandler IPTxShTreeEvents_Event.OnAfterSelChange { add { add_OnAfterSelChange(value); } remove { remove_OnAfterSelChange(value); } }
        event IPTxShTreeEvents_OnBeforeFillEventHandler IPTxShTreeEvents_Event.OnBeforeFill { add { add_OnBeforeFill(value); } remove { remove_OnBeforeFill(value); } }
        event IPTxShTreeEvents_OnAfterFillEventHandler IPTxShTreeEvents_Event.OnAfterFill { add { add_OnAfterFill(value); } remove { remove_OnAfterFill(value); } }
        event IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler IPTxShTreeEvents_Event.OnBeforeShellMenuPopup { add { add_OnBeforeShellMenuPopup(value); } remove { remove_OnBeforeShellMenuPopup(value); } }
        event IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler IPTxShTreeEvents_Event.OnAfterShellMenuSelection { add { add_OnAfterShellMenuSelection(value); } remove { remove_OnAfterShellMenuSelection(value); } }
        /// <summary>
        /// Named OnNodeContextMenu to match the tree interface. Copying the list provider's
        /// OnItemContextMenu line here would not implement this interface.
        /// </summary>
        event IPTxShTreeEvents_OnNodeContextMenuEventHandler IPTxShTreeEvents_Event.OnNodeContextMenu { add { add_OnNodeContextMenu(value); } remove { remove_OnNodeContextMenu(value); } }
        event IPTxShTreeEvents_OnOleDragOverEventHandler IPTxShTreeEvents_Event.OnOleDragOver { add { add_OnOleDragOver(value); } remove { remove_OnOleDragOver(value); } }
        event IPTxShTreeEvents_OnOleDragDropEventHandler IPTxShTreeEvents_Event.OnOleDragDrop { add { add_OnOleDragDrop(value); } remove { remove_OnOleDragDrop(value); } }
        event IPTxShTreeEvents_OnOleStartDragEventHandler IPTxShTreeEvents_Event.OnOleStartDrag { add { add_OnOleStartDrag(value); } remove { remove_OnOleStartDrag(value); } }
        event IPTxShTreeEvents_OnOleGiveFeedbackEventHandler IPTxShTreeEvents_Event.OnOleGiveFeedback { add { add_OnOleGiveFeedback(value); } remove { remove_OnOleGiveFeedback(value); } }
        event IPTxShTreeEvents_OnOleCompleteDragEventHandler IPTxShTreeEvents_Event.OnOleCompleteDrag { add { add_OnOleCompleteDrag(value); } remove { remove_OnOleCompleteDrag(value); } }
        /// <summary>
        /// OnAfterCheck is the only check event mapped in this class, unlike the list provider,
        /// which maps both OnBeforeCheck and OnAfterCheck.
        /// </summary>
        event IPTxShTreeEvents_OnAfterCheckEventHandler IPTxShTreeEvents_Event.OnAfterCheck { add { add_OnAfterCheck(value); } remove { remove_OnAfterCheck(value); } }

        /// <summary>
        /// Same teardown again, typed to the tree provider's sink helper.
        /// </summary>
        private void Finalize()
        {
            lock (this)
            {
                // Returns when no connection is held, so this method can be called more than once.
                if (m_ConnectionPoint == null) return;
                // Each helper's own cookie is unadvised in list order. A helper of another type in
                // the list fails the foreach cast.
                foreach (IPTxShTreeEvents_SinkHelper sink in m_aEventSinkHelpers) m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                // Clearing both fields together restores the no-connection state that the null
                // check above relies on.
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
