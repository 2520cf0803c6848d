/*
 * Forwards the events of the interop interface IPTxShListEvents to an AxDorraFenShList. Each
 * callback packs its arguments into an event-args object and passes it to the matching
 * RaiseOnOn... method on the parent, with the parent as the sender. After that call, every ref
 * parameter is copied back from the event-args object, so handlers can veto or alter what the
 * caller does next. The only state is the parent reference set in the constructor, and handlers
 * run synchronously inside each callback.
 */
namespace welrelix.scpax
{
    using System;
    using System.Runtime.InteropServices;

	using welrelix.scpax.interop;

	public class AxDorraFenShListEventMulticaster : IPTxShListEvents
    {
        /// <summary>
        /// Target of every forwarded event and the sender handlers see; the constructor stores it
        /// unchecked, so a null parent surfaces as a NullReferenceException on the first callback
        /// rather than at construction.
        /// </summary>
        private AxDorraFenShList parent;

        public AxDorraFenShListEventMulticaster(AxDorraFenShList parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Notification only: aOldCheckState is passed by value, so nothing a handler does to the
        /// event-args object reaches the caller.
        /// </summary>
        public virtual void OnAfterCheck(IPTxShListItem aCheckItem, [MarshalAs(UnmanagedType.VariantBool)] bool aOldCheckState)
        {
            IPTxShListEvents_OnAfterCheckEvent eEvent = new IPTxShListEvents_OnAfterCheckEvent(aCheckItem, aOldCheckState);
            this.parent.RaiseOnOnAfterCheck(this.parent, eEvent);
        }

        public virtual void OnBeforeCheck(IPTxShListItem aCheckItem, [MarshalAs(UnmanagedType.VariantBool)] bool aNewCheckState, [MarshalAs(UnmanagedType.VariantBool)] ref bool aAllowCheck)
        {
            // The args are seeded with the incoming aAllowCheck, so handlers see the caller's
            // default and only need to change it to veto.
            IPTxShListEvents_OnBeforeCheckEvent eEvent = new IPTxShListEvents_OnBeforeCheckEvent(aCheckItem, aNewCheckState, aAllowCheck);
            this.parent.RaiseOnOnBeforeCheck(this.parent, eEvent);
            // This write-back is what lets a veto take effect; for example, the caller passes
            // true, a handler sets aAllowCheck to false, and false is returned through the ref
            // parameter. Without it the handler's choice would be lost.
            aAllowCheck = eEvent.aAllowCheck;
        }

        public virtual void OnOleCompleteDrag(ref int aEffect)
        {
            IPTxShListEvents_OnOleCompleteDragEvent eEvent = new IPTxShListEvents_OnOleCompleteDragEvent(aEffect);
            this.parent.RaiseOnOnOleCompleteDrag(this.parent, eEvent);
            // The drop effect chosen by handlers replaces the one the caller passed in.
            aEffect = eEvent.aEffect;
        }

        public virtual void OnOleGiveFeedback(ref int aEffect, [MarshalAs(UnmanagedType.VariantBool)] ref bool aDefaultCursors)
        {
            IPTxShListEvents_OnOleGiveFeedbackEvent eEvent = new IPTxShListEvents_OnOleGiveFeedbackEvent(aEffect, aDefaultCursors);
            this.parent.RaiseOnOnOleGiveFeedback(this.parent, eEvent);
            // Both feedback values round-trip, so a handler can change the effect and choose
            // whether default cursors are used in one call.
            aEffect = eEvent.aEffect;
            aDefaultCursors = eEvent.aDefaultCursors;
        }

        public virtual void OnOleStartDrag(IPTxDataObject aData, ref int aAllowedEffects)
        {
            IPTxShListEvents_OnOleStartDragEvent eEvent = new IPTxShListEvents_OnOleStartDragEvent(aData, aAllowedEffects);
            this.parent.RaiseOnOnOleStartDrag(this.parent, eEvent);
            // Handlers may narrow or widen the allowed effects before they go back to the caller.
            aAllowedEffects = eEvent.aAllowedEffects;
        }

        public virtual void OnOleDragDrop(IPTxDataObject aData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay)
        {
            IPTxShListEvents_OnOleDragDropEvent eEvent = new IPTxShListEvents_OnOleDragDropEvent(aData, aEffect, aButton, aShift, ax, ay);
            this.parent.RaiseOnOnOleDragDrop(this.parent, eEvent);
            // Only the ref values are written back; the data object and the ax, ay coordinates are
            // passed by value and stay untouched for the caller.
            aEffect = eEvent.aEffect;
            aButton = eEvent.aButton;
            aShift = eEvent.aShift;
        }

        public virtual void OnOleDragOver(IPTxDataObject aData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay, short aState)
        {
            IPTxShListEvents_OnOleDragOverEvent eEvent = new IPTxShListEvents_OnOleDragOverEvent(aData, aEffect, aButton, aShift, ax, ay, aState);
            this.parent.RaiseOnOnOleDragOver(this.parent, eEvent);
            // As with the drop, aState, ax and ay are inputs only; effect, button and shift are
            // returned in that order from the event-args fields.
            aEffect = eEvent.aEffect;
            aButton = eEvent.aButton;
            aShift = eEvent.aShift;
        }

        public virtual void OnItemContextMenu(IPTxShListItem aItem, float ax, float ay, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancelDefaultMenu)
        {
            IPTxShListEvents_OnItemContextMenuEvent eEvent = new IPTxShListEvents_OnItemContextMenuEvent(aItem, ax, ay, aCancelDefaultMenu);
            this.parent.RaiseOnOnItemContextMenu(this.parent, eEvent);
            // Setting aCancelDefaultMenu in a handler is returned here, letting the handler
            // suppress the default menu at this item's position.
            aCancelDefaultMenu = eEvent.aCancelDefaultMenu;
        }

        public virtual void OnAfterShellMenuSelection(IPTxShListSearch aSelectedItems, int aSelectedMenuItemId, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancelDefaultBehaviour)
        {
            IPTxShListEvents_OnAfterShellMenuSelectionEvent eEvent = new IPTxShListEvents_OnAfterShellMenuSelectionEvent(aSelectedItems, aSelectedMenuItemId, aCancelDefaultBehaviour);
            this.parent.RaiseOnOnAfterShellMenuSelection(this.parent, eEvent);
            // aSelectedMenuItemId is input only; the cancel flag is the single value a handler can
            // send back.
            aCancelDefaultBehaviour = eEvent.aCancelDefaultBehaviour;
        }

        public virtual void OnBeforeShellMenuPopup(DorraFenContextMenu aMenu, IPTxShListSearch aSelectedItems, int aNextCustomMenuId, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancelMenu)
        {
            // aNextCustomMenuId is passed through by value, so handlers can read it but cannot
            // change it for the caller.
            IPTxShListEvents_OnBeforeShellMenuPopupEvent eEvent = new IPTxShListEvents_OnBeforeShellMenuPopupEvent(aMenu, aSelectedItems, aNextCustomMenuId, aCancelMenu);
            this.parent.RaiseOnOnBeforeShellMenuPopup(this.parent, eEvent);
            aCancelMenu = eEvent.aCancelMenu;
        }

        public virtual void OnAfterFill()
        {
            // Events without arguments allocate a fresh EventArgs per call instead of sharing one
            // instance.
            EventArgs eEvent = new EventArgs();
            this.parent.RaiseOnOnAfterFill(this.parent, eEvent);
        }

        public virtual void OnBeforeFill()
        {
            EventArgs eEvent = new EventArgs();
            // Same shape as OnAfterFill: no data in or out, only the notification reaches
            // handlers.
            this.parent.RaiseOnOnBeforeFill(this.parent, eEvent);
        }

        public virtual void OnBeforeOpen([MarshalAs(UnmanagedType.VariantBool)] ref bool aHandled)
        {
            IPTxShListEvents_OnBeforeOpenEvent eEvent = new IPTxShListEvents_OnBeforeOpenEvent(aHandled);
            this.parent.RaiseOnOnBeforeOpen(this.parent, eEvent);
            // aHandled is copied back so a handler can report that it took care of the open
            // itself.
            aHandled = eEvent.aHandled;
        }

        public virtual void OnAfterStateChange(IPTxShListItem aItem)
        {
            IPTxShListEvents_OnAfterStateChangeEvent eEvent = new IPTxShListEvents_OnAfterStateChangeEvent(aItem);
            this.parent.RaiseOnOnAfterStateChange(this.parent, eEvent);
        }

        public virtual void OnBeforeStateChange(IPTxShListItem aItem, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancel)
        {
            IPTxShListEvents_OnBeforeStateChangeEvent eEvent = new IPTxShListEvents_OnBeforeStateChangeEvent(aItem, aCancel);
            this.parent.RaiseOnOnBeforeStateChange(this.parent, eEvent);
            // Cancel flags follow one pattern: seeded from the caller's value, then copied back
            // after all handlers have run.
            aCancel = eEvent.aCancel;
        }

        public virtual void OnAfterSelectionChange(IPTxShListItem aItem)
        {
            IPTxShListEvents_OnAfterSelectionChangeEvent eEvent = new IPTxShListEvents_OnAfterSelectionChangeEvent(aItem);
            // Notification after the fact: only the item is forwarded and there is nothing to
            // return.
            this.parent.RaiseOnOnAfterSelectionChange(this.parent, eEvent);
        }

        public virtual void OnBeforeSelectionChange(IPTxShListItem aItem, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancel)
        {
            IPTxShListEvents_OnBeforeSelectionChangeEvent eEvent = new IPTxShListEvents_OnBeforeSelectionChangeEvent(aItem, aCancel);
            this.parent.RaiseOnOnBeforeSelectionChange(this.parent, eEvent);
            // A handler setting aCancel to true is returned to the caller before the selection
            // change goes ahead.
            aCancel = eEvent.aCancel;
        }

        public virtual void OnFolderChanged()
        {
            EventArgs eEvent = new EventArgs();
            // Fresh EventArgs again; there is no folder information in the callback to forward.
            this.parent.RaiseOnOnFolderChanged(this.parent, eEvent);
        }

        public virtual void OnPopupHint(string aHint)
        {
            // aHint is passed by value, so a handler changing the event's hint text has no effect
            // on the caller.
            IPTxShListEvents_OnPopupHintEvent eEvent = new IPTxShListEvents_OnPopupHintEvent(aHint);
            this.parent.RaiseOnOnPopupHint(this.parent, eEvent);
        }

        public virtual void OnDeleteItem(IPTxShListItem aItem)
        {
            IPTxShListEvents_OnDeleteItemEvent eEvent = new IPTxShListEvents_OnDeleteItemEvent(aItem);
            // Only the item is forwarded; there is no way for a handler to cancel the deletion
            // here.
            this.parent.RaiseOnOnDeleteItem(this.parent, eEvent);
        }

        public virtual void OnMouseUp(short aButton, short aShift, float ax, float ay)
        {
            IPTxShListEvents_OnMouseUpEvent eEvent = new IPTxShListEvents_OnMouseUpEvent(aButton, aShift, ax, ay);
            // Mouse events carry button, shift and coordinates by value and return nothing.
            this.parent.RaiseOnOnMouseUp(this.parent, eEvent);
        }

        public virtual void OnMouseMove(short aButton, short aShift, float ax, float ay)
        {
            IPTxShListEvents_OnMouseMoveEvent eEvent = new IPTxShListEvents_OnMouseMoveEvent(aButton, aShift, ax, ay);
            // Identical forwarding to OnMouseUp with the move event's own args type.
            this.parent.RaiseOnOnMouseMove(this.parent, eEvent);
        }

        public virtual void OnMouseDown(short aButton, short aShift, float ax, float ay)
        {
            IPTxShListEvents_OnMouseDownEvent eEvent = new IPTxShListEvents_OnMouseDownEvent(aButton, aShift, ax, ay);
            // Identical forwarding to OnMouseUp with the down event's own args type.
            this.parent.RaiseOnOnMouseDown(this.parent, eEvent);
        }

        public virtual void OnAfterLabelEdit(IPTxShListItem aItem, ref string aNewLabel, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancel)
        {
            IPTxShListEvents_OnAfterLabelEditEvent eEvent = new IPTxShListEvents_OnAfterLabelEditEvent(aItem, aNewLabel, aCancel);
            this.parent.RaiseOnOnAfterLabelEdit(this.parent, eEvent);
            // Both values come back: a handler can rewrite the label text as well as cancel the
            // edit, and the rewritten text is what the caller receives.
            aNewLabel = eEvent.aNewLabel;
            aCancel = eEvent.aCancel;
        }

        public virtual void OnBeforeLabelEdit(IPTxShListItem aItem, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancel)
        {
            IPTxShListEvents_OnBeforeLabelEditEvent eEvent = new IPTxShListEvents_OnBeforeLabelEditEvent(aItem, aCancel);
            this.parent.RaiseOnOnBeforeLabelEdit(this.parent, eEvent);
            // Cancelling here is returned before editing starts, unlike OnAfterLabelEdit, which
            // also returns the text.
            aCancel = eEvent.aCancel;
        }

        public virtual void OnKeyPress(ref short aKeyAscii)
        {
            IPTxShListEvents_OnKeyPressEvent eEvent = new IPTxShListEvents_OnKeyPressEvent(aKeyAscii);
            this.parent.RaiseOnOnKeyPress(this.parent, eEvent);
            // The key value a handler leaves in the event-args object replaces the caller's, so
            // setting it to another code substitutes the key.
            aKeyAscii = eEvent.aKeyAscii;
        }

        public virtual void OnKeyUp(ref short aKeyCode, short aShift)
        {
            IPTxShListEvents_OnKeyUpEvent eEvent = new IPTxShListEvents_OnKeyUpEvent(aKeyCode, aShift);
            this.parent.RaiseOnOnKeyUp(this.parent, eEvent);
            // aKeyCode round-trips while aShift is input only.
            aKeyCode = eEvent.aKeyCode;
        }

        public virtual void OnKeyDown(ref short aKeyCode, short aShift)
        {
            IPTxShListEvents_OnKeyDownEvent eEvent = new IPTxShListEvents_OnKeyDownEvent(aKeyCode, aShift);
            this.parent.RaiseOnOnKeyDown(this.parent, eEvent);
            // Same as OnKeyUp: a handler may replace aKeyCode, but aShift is never returned.
            aKeyCode = eEvent.aKeyCode;
        }

        public virtual void OnDblClick()
        {
            EventArgs eEvent = new EventArgs();
            // Fresh EventArgs; the double-click carries no data.
            this.parent.RaiseOnOnDblClick(this.parent, eEvent);
        }

        public virtual void OnClick()
        {
            EventArgs eEvent = new EventArgs();
            // Fresh EventArgs; the click carries no data.
            this.parent.RaiseOnOnClick(this.parent, eEvent);
        }

        public virtual void OnAfterAddItem(IPTxShListItem aItem)
        {
            IPTxShListEvents_OnAfterAddItemEvent eEvent = new IPTxShListEvents_OnAfterAddItemEvent(aItem);
            // Notification after the add; only the item is forwarded.
            this.parent.RaiseOnOnAfterAddItem(this.parent, eEvent);
        }

        public virtual void OnBeforeAddItem(IPTxShListItem aItem, [MarshalAs(UnmanagedType.VariantBool)] ref bool aCancel)
        {
            IPTxShListEvents_OnBeforeAddItemEvent eEvent = new IPTxShListEvents_OnBeforeAddItemEvent(aItem, aCancel);
            this.parent.RaiseOnOnBeforeAddItem(this.parent, eEvent);
            // Last of the cancellable callbacks: a handler's aCancel is returned before the item
            // is added.
            aCancel = eEvent.aCancel;
        }
    }
}
