/*
 * Receives the callbacks of the IPTxShListEvents interface and passes each one on to a matching
 * delegate held in a public field. Because the class implements that interface, an object raising
 * these events can call straight into it. Each method tests its own field and calls the delegate
 * with the same arguments when one is set; otherwise it returns without doing anything. Parameters
 * passed by ref let a handler write a value back to the caller, such as a cancel flag or a changed
 * key code. The internal constructor starts every delegate at null and the cookie field at zero.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    /// <summary>
    /// ClassInterfaceType.None exposes no class interface to COM, so COM callers reach this object
    /// only through the interfaces it implements, here IPTxShListEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    sealed class IPTxShListEvents_SinkHelper : welrelix.scpax.interop.IPTxShListEvents
    {
        /// <summary>
        /// Each field holds the handler for the event of the same name, and a null field means that
        /// event is ignored. The fields are public, so any code holding the instance can assign
        /// them. A delegate built from several targets calls them in order.
        /// </summary>
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterCheckEventHandler m_OnAfterCheckDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeCheckEventHandler m_OnBeforeCheckDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnOleCompleteDragEventHandler m_OnOleCompleteDragDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnOleGiveFeedbackEventHandler m_OnOleGiveFeedbackDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnOleStartDragEventHandler m_OnOleStartDragDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnOleDragDropEventHandler m_OnOleDragDropDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnOleDragOverEventHandler m_OnOleDragOverDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnItemContextMenuEventHandler m_OnItemContextMenuDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterShellMenuSelectionEventHandler m_OnAfterShellMenuSelectionDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeShellMenuPopupEventHandler m_OnBeforeShellMenuPopupDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterFillEventHandler m_OnAfterFillDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeFillEventHandler m_OnBeforeFillDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeOpenEventHandler m_OnBeforeOpenDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterStateChangeEventHandler m_OnAfterStateChangeDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeStateChangeEventHandler m_OnBeforeStateChangeDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterSelectionChangeEventHandler m_OnAfterSelectionChangeDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeSelectionChangeEventHandler m_OnBeforeSelectionChangeDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnFolderChangedEventHandler m_OnFolderChangedDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnPopupHintEventHandler m_OnPopupHintDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnDeleteItemEventHandler m_OnDeleteItemDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnMouseUpEventHandler m_OnMouseUpDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnMouseDownEventHandler m_OnMouseDownDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterLabelEditEventHandler m_OnAfterLabelEditDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeLabelEditEventHandler m_OnBeforeLabelEditDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnKeyPressEventHandler m_OnKeyPressDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnKeyUpEventHandler m_OnKeyUpDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnKeyDownEventHandler m_OnKeyDownDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnClickEventHandler m_OnClickDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnAfterAddItemEventHandler m_OnAfterAddItemDelegate;
        public welrelix.scpax.interop.IPTxShListEvents_OnBeforeAddItemEventHandler m_OnBeforeAddItemDelegate;
        /// <summary>
        /// Starts at zero in the constructor. Nothing in this class reads or changes it afterwards,
        /// so its meaning comes from whatever code holds the sink.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Notification only: the handler gets the item and its previous check state, and nothing
        /// flows back to the caller.
        /// </summary>
        public void OnAfterCheck(welrelix.scpax.interop.IPTxShListItem aCheckItem, bool aOldCheckState)
        {
            if (m_OnAfterCheckDelegate != null)
                m_OnAfterCheckDelegate(aCheckItem, aOldCheckState);
        }

        /// <summary>
        /// aAllowCheck is passed by ref, so the handler's decision reaches the caller. With no
        /// handler it keeps the value the caller sent. With several handlers, each one sees the
        /// value the previous one left, and the last write wins.
        /// </summary>
        public void OnBeforeCheck(welrelix.scpax.interop.IPTxShListItem aCheckItem, bool aNewCheckState, ref bool aAllowCheck)
        {
            if (m_OnBeforeCheckDelegate != null)
                m_OnBeforeCheckDelegate(aCheckItem, aNewCheckState, ref aAllowCheck);
        }

        /// <summary>
        /// The handler may overwrite aEffect. With no handler the caller reads back its own value
        /// unchanged.
        /// </summary>
        public void OnOleCompleteDrag(ref int aEffect)
        {
            if (m_OnOleCompleteDragDelegate != null)
                m_OnOleCompleteDragDelegate(ref aEffect);
        }

        /// <summary>
        /// Both aEffect and aDefaultCursors are by ref, so a handler can change the reported effect
        /// and the cursor choice in one call.
        /// </summary>
        public void OnOleGiveFeedback(ref int aEffect, ref bool aDefaultCursors)
        {
            if (m_OnOleGiveFeedbackDelegate != null)
                m_OnOleGiveFeedbackDelegate(ref aEffect, ref aDefaultCursors);
        }

        /// <summary>
        /// aAllowedEffects is by ref, so a handler can change which effects the drag permits. AData
        /// is passed through as the same reference.
        /// </summary>
        public void OnOleStartDrag(welrelix.scpax.interop.IPTxDataObject AData, ref int aAllowedEffects)
        {
            if (m_OnOleStartDragDelegate != null)
                m_OnOleStartDragDelegate(AData, ref aAllowedEffects);
        }

        /// <summary>
        /// aEffect, aButton and aShift are by ref, but ax and ay are by value, so a handler that
        /// changes the coordinates does not affect the caller.
        /// </summary>
        public void OnOleDragDrop(welrelix.scpax.interop.IPTxDataObject AData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay)
        {
            if (m_OnOleDragDropDelegate != null)
                m_OnOleDragDropDelegate(AData, ref aEffect, ref aButton, ref aShift, ax, ay);
        }

        /// <summary>
        /// Same argument pattern as OnOleDragDrop plus aState, which is by value and therefore
        /// read-only for the handler.
        /// </summary>
        public void OnOleDragOver(welrelix.scpax.interop.IPTxDataObject AData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay, short aState)
        {
            if (m_OnOleDragOverDelegate != null)
                m_OnOleDragOverDelegate(AData, ref aEffect, ref aButton, ref aShift, ax, ay, aState);
        }

        /// <summary>
        /// The handler receives the item and position and can set aCancelDefaultMenu. If no handler
        /// is set, the flag returns exactly as passed.
        /// </summary>
        public void OnItemContextMenu(welrelix.scpax.interop.IPTxShListItem aItem, float ax, float ay, ref bool aCancelDefaultMenu)
        {
            if (m_OnItemContextMenuDelegate != null)
                m_OnItemContextMenuDelegate(aItem, ax, ay, ref aCancelDefaultMenu);
        }

        /// <summary>
        /// aSelectedMenuItemId is by value. Only aCancelDefaultBehaviour can be reported back.
        /// </summary>
        public void OnAfterShellMenuSelection(welrelix.scpax.interop.IPTxShListSearch aSelectedItems, int aSelectedMenuItemId, ref bool aCancelDefaultBehaviour)
        {
            if (m_OnAfterShellMenuSelectionDelegate != null)
                m_OnAfterShellMenuSelectionDelegate(aSelectedItems, aSelectedMenuItemId, ref aCancelDefaultBehaviour);
        }

        /// <summary>
        /// aNextCustomMenuId is by value, so a handler can read it but cannot return a changed id
        /// through this call. Only aCancelMenu flows back.
        /// </summary>
        public void OnBeforeShellMenuPopup(welrelix.scpax.interop.DorraFenContextMenu aMenu, welrelix.scpax.interop.IPTxShListSearch aSelectedItems, int aNextCustomMenuId, ref bool aCancelMenu)
        {
            if (m_OnBeforeShellMenuPopupDelegate != null)
                m_OnBeforeShellMenuPopupDelegate(aMenu, aSelectedItems, aNextCustomMenuId, ref aCancelMenu);
        }

        /// <summary>
        /// Takes no arguments and returns nothing, so the call is a pure signal.
        /// </summary>
        public void OnAfterFill()
        {
            if (m_OnAfterFillDelegate != null)
                m_OnAfterFillDelegate();
        }

        public void OnBeforeFill()
        {
            if (m_OnBeforeFillDelegate != null)
                m_OnBeforeFillDelegate();
        }

        /// <summary>
        /// aHandled is by ref. A handler sets it to tell the caller the open was dealt with; with
        /// no handler the caller's value is left as it was.
        /// </summary>
        public void OnBeforeOpen(ref bool aHandled)
        {
            if (m_OnBeforeOpenDelegate != null)
                m_OnBeforeOpenDelegate(ref aHandled);
        }

        public void OnAfterStateChange(welrelix.scpax.interop.IPTxShListItem aItem)
        {
            if (m_OnAfterStateChangeDelegate != null)
                m_OnAfterStateChangeDelegate(aItem);
        }

        /// <summary>
        /// aCancel is by ref, so a handler can veto the change. The After variant takes no flag and
        /// cannot.
        /// </summary>
        public void OnBeforeStateChange(welrelix.scpax.interop.IPTxShListItem aItem, ref bool aCancel)
        {
            if (m_OnBeforeStateChangeDelegate != null)
                m_OnBeforeStateChangeDelegate(aItem, ref aCancel);
        }

        public void OnAfterSelectionChange(welrelix.scpax.interop.IPTxShListItem aItem)
        {
            if (m_OnAfterSelectionChangeDelegate != null)
                m_OnAfterSelectionChangeDelegate(aItem);
        }

        /// <summary>
        /// aCancel works as in OnBeforeStateChange: the caller sees whatever the last handler
        /// wrote.
        /// </summary>
        public void OnBeforeSelectionChange(welrelix.scpax.interop.IPTxShListItem aItem, ref bool aCancel)
        {
            if (m_OnBeforeSelectionChangeDelegate != null)
                m_OnBeforeSelectionChangeDelegate(aItem, ref aCancel);
        }

        public void OnFolderChanged()
        {
            if (m_OnFolderChangedDelegate != null)
                m_OnFolderChangedDelegate();
        }

        /// <summary>
        /// The hint string is forwarded as received, including a null or empty one, with no checks
        /// here.
        /// </summary>
        public void OnPopupHint(string aHint)
        {
            if (m_OnPopupHintDelegate != null)
                m_OnPopupHintDelegate(aHint);
        }

        public void OnDeleteItem(welrelix.scpax.interop.IPTxShListItem aItem)
        {
            if (m_OnDeleteItemDelegate != null)
                m_OnDeleteItemDelegate(aItem);
        }

        /// <summary>
        /// All four arguments are by value, so mouse handlers can only observe. The same holds for
        /// OnMouseMove and OnMouseDown.
        /// </summary>
        public void OnMouseUp(short aButton, short aShift, float ax, float ay)
        {
            if (m_OnMouseUpDelegate != null)
                m_OnMouseUpDelegate(aButton, aShift, ax, ay);
        }

        public void OnMouseMove(short aButton, short aShift, float ax, float ay)
        {
            if (m_OnMouseMoveDelegate != null)
                m_OnMouseMoveDelegate(aButton, aShift, ax, ay);
        }

        public void OnMouseDown(short aButton, short aShift, float ax, float ay)
        {
            if (m_OnMouseDownDelegate != null)
                m_OnMouseDownDelegate(aButton, aShift, ax, ay);
        }

        /// <summary>
        /// Both aNewLabel and aCancel are by ref, so a handler can rewrite the label and also
        /// cancel the edit in the same call.
        /// </summary>
        public void OnAfterLabelEdit(welrelix.scpax.interop.IPTxShListItem aItem, ref string aNewLabel, ref bool aCancel)
        {
            if (m_OnAfterLabelEditDelegate != null)
                m_OnAfterLabelEditDelegate(aItem, ref aNewLabel, ref aCancel);
        }

        /// <summary>
        /// Only aCancel flows back, letting a handler block the edit before it starts.
        /// </summary>
        public void OnBeforeLabelEdit(welrelix.scpax.interop.IPTxShListItem aItem, ref bool aCancel)
        {
            if (m_OnBeforeLabelEditDelegate != null)
                m_OnBeforeLabelEditDelegate(aItem, ref aCancel);
        }

        /// <summary>
        /// aKeyAscii is by ref, so a handler can replace the key the caller goes on to use.
        /// </summary>
        public void OnKeyPress(ref short aKeyAscii)
        {
            if (m_OnKeyPressDelegate != null)
                m_OnKeyPressDelegate(ref aKeyAscii);
        }

        /// <summary>
        /// aKeyCode is by ref but aShift is by value. A handler can alter the key code but not the
        /// modifier state. OnKeyDown follows the same pattern.
        /// </summary>
        public void OnKeyUp(ref short aKeyCode, short aShift)
        {
            if (m_OnKeyUpDelegate != null)
                m_OnKeyUpDelegate(ref aKeyCode, aShift);
        }

        public void OnKeyDown(ref short aKeyCode, short aShift)
        {
            if (m_OnKeyDownDelegate != null)
                m_OnKeyDownDelegate(ref aKeyCode, aShift);
        }

        public void OnDblClick()
        {
            if (m_OnDblClickDelegate != null)
                m_OnDblClickDelegate();
        }

        public void OnClick()
        {
            if (m_OnClickDelegate != null)
                m_OnClickDelegate();
        }

        /// <summary>
        /// Notification after an item is added, and nothing flows back.
        /// </summary>
        public void OnAfterAddItem(welrelix.scpax.interop.IPTxShListItem aItem)
        {
            if (m_OnAfterAddItemDelegate != null)
                m_OnAfterAddItemDelegate(aItem);
        }

        /// <summary>
        /// aCancel is by ref, so a handler can refuse the item before it is added.
        /// </summary>
        public void OnBeforeAddItem(welrelix.scpax.interop.IPTxShListItem aItem, ref bool aCancel)
        {
            if (m_OnBeforeAddItemDelegate != null)
                m_OnBeforeAddItemDelegate(aItem, ref aCancel);
        }

        /// <summary>
        /// Being internal, this constructor can only be called from code in the same assembly.
        /// </summary>
        internal IPTxShListEvents_SinkHelper()
        {
            // The cookie starts at zero, the default for an int.
            m_dwCookie = 0;
            // With every delegate null, each event method above does nothing until a handler is
            // assigned.
            m_OnAfterCheckDelegate = null;
            m_OnBeforeCheckDelegate = null;
            m_OnOleCompleteDragDelegate = null;
            m_OnOleGiveFeedbackDelegate = null;
            m_OnOleStartDragDelegate = null;
            m_OnOleDragDropDelegate = null;
            m_OnOleDragOverDelegate = null;
            m_OnItemContextMenuDelegate = null;
            m_OnAfterShellMenuSelectionDelegate = null;
            m_OnBeforeShellMenuPopupDelegate = null;
            m_OnAfterFillDelegate = null;
            m_OnBeforeFillDelegate = null;
            m_OnBeforeOpenDelegate = null;
            m_OnAfterStateChangeDelegate = null;
            m_OnBeforeStateChangeDelegate = null;
            m_OnAfterSelectionChangeDelegate = null;
            m_OnBeforeSelectionChangeDelegate = null;
            m_OnFolderChangedDelegate = null;
            m_OnPopupHintDelegate = null;
            m_OnDeleteItemDelegate = null;
            m_OnMouseUpDelegate = null;
            m_OnMouseMoveDelegate = null;
            m_OnMouseDownDelegate = null;
            m_OnAfterLabelEditDelegate = null;
            m_OnBeforeLabelEditDelegate = null;
            m_OnKeyPressDelegate = null;
            m_OnKeyUpDelegate = null;
            m_OnKeyDownDelegate = null;
            m_OnDblClickDelegate = null;
            m_OnClickDelegate = null;
            m_OnAfterAddItemDelegate = null;
            m_OnBeforeAddItemDelegate = null;
        }
    }
}
