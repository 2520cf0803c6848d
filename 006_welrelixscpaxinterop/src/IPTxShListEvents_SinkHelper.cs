using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    /// <summary>
    /// Exposes no class interface of its own, so COM callers see this object only through the
    /// IPTxShListEvents interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    sealed class IPTxShListEvents_SinkHelper : welrelix.scpax.interop.IPTxShListEvents
    {
        /// <summary>
        /// One public delegate field per event; a null field means no handler is attached, and the
        /// matching method then returns without effect.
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
        /// Starts at zero in the constructor; the class itself never reads or changes it after
        /// that.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Each On* method copies nothing and adds nothing: it forwards its arguments unchanged to
        /// the matching delegate field, and does nothing at all when that field is null.
        /// </summary>
        public void OnAfterCheck(welrelix.scpax.interop.IPTxShListItem a, bool b)
        {
            if (m_OnAfterCheckDelegate != null)
                m_OnAfterCheckDelegate(a, b);
        }

        /// <summary>
        /// The ref argument is passed straight through, so whatever the handler writes into it is
        /// what the caller sees afterwards. With no handler attached it comes back exactly as it
        /// was passed in.
        /// </summary>
        public void OnBeforeCheck(welrelix.scpax.interop.IPTxShListItem a, bool b, ref bool c)
        {
            // The field is read twice, once for the test and once for the call, so a handler
            // cleared between the two reads would make the call on null.
            if (m_OnBeforeCheckDelegate != null)
                m_OnBeforeCheckDelegate(a, b, ref c);
        }

        /// <summary>
        /// Every ref argument in this class follows the same rule: the handler may overwrite it,
        /// and when no handler is attached the value passed in is returned unchanged.
        /// </summary>
        public void OnOleCompleteDrag(ref int a)
        {
            if (m_OnOleCompleteDragDelegate != null)
                m_OnOleCompleteDragDelegate(ref a);
        }

        public void OnOleGiveFeedback(ref int a, ref bool b)
        {
            if (m_OnOleGiveFeedbackDelegate != null)
                m_OnOleGiveFeedbackDelegate(ref a, ref b);
        }

        public void OnOleStartDrag(welrelix.scpax.interop.IPTxDataObject a, ref int b)
        {
            if (m_OnOleStartDragDelegate != null)
                m_OnOleStartDragDelegate(a, ref b);
        }

        /// <summary>
        /// The by-value arguments are passed as given; only the ref ones can carry a result back to
        /// the caller.
        /// </summary>
        public void OnOleDragDrop(welrelix.scpax.interop.IPTxDataObject a, ref int b, ref short c, ref short d, float e, float f)
        {
            if (m_OnOleDragDropDelegate != null)
                m_OnOleDragDropDelegate(a, ref b, ref c, ref d, e, f);
        }

        public void OnOleDragOver(welrelix.scpax.interop.IPTxDataObject a, ref int b, ref short c, ref short d, float e, float f, short g)
        {
            if (m_OnOleDragOverDelegate != null)
                m_OnOleDragOverDelegate(a, ref b, ref c, ref d, e, f, g);
        }

        public void OnItemContextMenu(welrelix.scpax.interop.IPTxShListItem a, float b, float c, ref bool d)
        {
            if (m_OnItemContextMenuDelegate != null)
                m_OnItemContextMenuDelegate(a, b, c, ref d);
        }

        public void OnAfterShellMenuSelection(welrelix.scpax.interop.IPTxShListSearch a, int b, ref bool c)
        {
            if (m_OnAfterShellMenuSelectionDelegate != null)
                m_OnAfterShellMenuSelectionDelegate(a, b, ref c);
        }

        /// <summary>
        /// Of the four arguments, only the last is ref and can be changed by the handler.
        /// </summary>
        public void OnBeforeShellMenuPopup(welrelix.scpax.interop.DorraFenContextMenu a, welrelix.scpax.interop.IPTxShListSearch b, int c, ref bool d)
        {
            if (m_OnBeforeShellMenuPopupDelegate != null)
                m_OnBeforeShellMenuPopupDelegate(a, b, c, ref d);
        }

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

        public void OnBeforeOpen(ref bool a)
        {
            if (m_OnBeforeOpenDelegate != null)
                m_OnBeforeOpenDelegate(ref a);
        }

        public void OnAfterStateChange(welrelix.scpax.interop.IPTxShListItem a)
        {
            if (m_OnAfterStateChangeDelegate != null)
                m_OnAfterStateChangeDelegate(a);
        }

        public void OnBeforeStateChange(welrelix.scpax.interop.IPTxShListItem a, ref bool b)
        {
            if (m_OnBeforeStateChangeDelegate != null)
                m_OnBeforeStateChangeDelegate(a, ref b);
        }

        public void OnAfterSelectionChange(welrelix.scpax.interop.IPTxShListItem a)
        {
            if (m_OnAfterSelectionChangeDelegate != null)
                m_OnAfterSelectionChangeDelegate(a);
        }

        public void OnBeforeSelectionChange(welrelix.scpax.interop.IPTxShListItem a, ref bool b)
        {
            if (m_OnBeforeSelectionChangeDelegate != null)
                m_OnBeforeSelectionChangeDelegate(a, ref b);
        }

        public void OnFolderChanged()
        {
            if (m_OnFolderChangedDelegate != null)
                m_OnFolderChangedDelegate();
        }

        public void OnPopupHint(string a)
        {
            if (m_OnPopupHintDelegate != null)
                m_OnPopupHintDelegate(a);
        }

        public void OnDeleteItem(welrelix.scpax.interop.IPTxShListItem a)
        {
            if (m_OnDeleteItemDelegate != null)
                m_OnDeleteItemDelegate(a);
        }

        public void OnMouseUp(short a, short b, float c, float d)
        {
            if (m_OnMouseUpDelegate != null)
                m_OnMouseUpDelegate(a, b, c, d);
        }

        public void OnMouseMove(short a, short b, float c, float d)
        {
            if (m_OnMouseMoveDelegate != null)
                m_OnMouseMoveDelegate(a, b, c, d);
        }

        public void OnMouseDown(short a, short b, float c, float d)
        {
            if (m_OnMouseDownDelegate != null)
                m_OnMouseDownDelegate(a, b, c, d);
        }

        /// <summary>
        /// Both the string and the bool are ref, so a handler may replace the label text as well as
        /// set the flag. When no handler is attached, both come back exactly as they were passed
        /// in.
        /// </summary>
        public void OnAfterLabelEdit(welrelix.scpax.interop.IPTxShListItem a, ref string b, ref bool c)
        {
            if (m_OnAfterLabelEditDelegate != null)
                m_OnAfterLabelEditDelegate(a, ref b, ref c);
        }

        public void OnBeforeLabelEdit(welrelix.scpax.interop.IPTxShListItem a, ref bool b)
        {
            if (m_OnBeforeLabelEditDelegate != null)
                m_OnBeforeLabelEditDelegate(a, ref b);
        }

        /// <summary>
        /// The key value is ref here, so a handler can replace it before the caller reads it back.
        /// </summary>
        public void OnKeyPress(ref short a)
        {
            if (m_OnKeyPressDelegate != null)
                m_OnKeyPressDelegate(ref a);
        }

        /// <summary>
        /// Only the first argument is ref; the second is passed by value, so changes to it inside
        /// the handler are not returned.
        /// </summary>
        public void OnKeyUp(ref short a, short b)
        {
            if (m_OnKeyUpDelegate != null)
                m_OnKeyUpDelegate(ref a, b);
        }

        public void OnKeyDown(ref short a, short b)
        {
            if (m_OnKeyDownDelegate != null)
                m_OnKeyDownDelegate(ref a, b);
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

        public void OnAfterAddItem(welrelix.scpax.interop.IPTxShListItem a)
        {
            if (m_OnAfterAddItemDelegate != null)
                m_OnAfterAddItemDelegate(a);
        }

        public void OnBeforeAddItem(welrelix.scpax.interop.IPTxShListItem a, ref bool b)
        {
            if (m_OnBeforeAddItemDelegate != null)
                m_OnBeforeAddItemDelegate(a, ref b);
        }

        /// <summary>
        /// Internal, so only code in this assembly can create the sink.
        /// </summary>
        internal IPTxShListEvents_SinkHelper()
        {
            // These assignments only restate the default values the runtime already gives fields,
            // zero and null. Removing them changes nothing, but every event still starts out with
            // no handler attached.
            m_dwCookie = 0;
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
