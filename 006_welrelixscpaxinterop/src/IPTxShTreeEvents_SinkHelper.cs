namespace welrelix.scpax.interop
{
	using Microsoft.Win32;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.ComTypes;
	using System.Runtime.Versioning;

	// 
	// This class implements a helper/marshaller from 
	// native COM connection-point callback to .Net events
	// 

	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class IPTxShTreeEvents_SinkHelper : IPTxShTreeEvents
	{

		/// <summary>
		/// Each delegate field holds at most one handler; a null field means that notification is
		/// received and silently dropped.
		/// </summary>
		public IPTxShTreeEvents_OnAfterCheckEventHandler m_OnAfterCheckDelegate;

		public IPTxShTreeEvents_OnOleCompleteDragEventHandler m_OnOleCompleteDragDelegate;

		public IPTxShTreeEvents_OnOleGiveFeedbackEventHandler m_OnOleGiveFeedbackDelegate;

		public IPTxShTreeEvents_OnOleStartDragEventHandler m_OnOleStartDragDelegate;

		public IPTxShTreeEvents_OnOleDragDropEventHandler m_OnOleDragDropDelegate;

		public IPTxShTreeEvents_OnOleDragOverEventHandler m_OnOleDragOverDelegate;

		public IPTxShTreeEvents_OnNodeContextMenuEventHandler m_OnNodeContextMenuDelegate;

		public IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler m_OnAfterShellMenuSelectionDelegate;

		public IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler m_OnBeforeShellMenuPopupDelegate;

		public IPTxShTreeEvents_OnAfterFillEventHandler m_OnAfterFillDelegate;

		public IPTxShTreeEvents_OnBeforeFillEventHandler m_OnBeforeFillDelegate;

		public IPTxShTreeEvents_OnAfterSelChangeEventHandler m_OnAfterSelChangeDelegate;

		public IPTxShTreeEvents_OnBeforeSelChangeEventHandler m_OnBeforeSelChangeDelegate;

		public IPTxShTreeEvents_OnPopupHintEventHandler m_OnPopupHintDelegate;

		public IPTxShTreeEvents_OnAfterAddItemEventHandler m_OnAfterAddItemDelegate;

		public IPTxShTreeEvents_OnBeforeAddItemEventHandler m_OnBeforeAddItemDelegate;

		public IPTxShTreeEvents_OnDblClickEventHandler m_OnDblClickDelegate;

		public IPTxShTreeEvents_OnClickEventHandler m_OnClickDelegate;

		public IPTxShTreeEvents_OnMouseUpEventHandler m_OnMouseUpDelegate;

		public IPTxShTreeEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;

		public IPTxShTreeEvents_OnMouseDownEventHandler m_OnMouseDownDelegate;

		public IPTxShTreeEvents_OnKeyPressEventHandler m_OnKeyPressDelegate;

		public IPTxShTreeEvents_OnKeyUpEventHandler m_OnKeyUpDelegate;

		public IPTxShTreeEvents_OnKeyDownEventHandler m_OnKeyDownDelegate;

		public IPTxShTreeEvents_OnDeleteNodeEventHandler m_OnDeleteNodeDelegate;

		public IPTxShTreeEvents_OnAfterExpandEventHandler m_OnAfterExpandDelegate;

		public IPTxShTreeEvents_OnBeforeExpandEventHandler m_OnBeforeExpandDelegate;

		public IPTxShTreeEvents_OnAfterCollapseEventHandler m_OnAfterCollapseDelegate;

		public IPTxShTreeEvents_OnBeforeCollapseEventHandler m_OnBeforeCollapseDelegate;

		public IPTxShTreeEvents_OnAfterLabelEditEventHandler m_OnAfterLabelEditDelegate;

		public IPTxShTreeEvents_OnBeforeLabelEditEventHandler m_OnBeforeLabelEditDelegate;

		/// <summary>
		/// Connection-point cookie. It stays 0 until the sink is registered with the control, and
		/// the same cookie is needed to unregister it.
		/// </summary>
		public int m_dwCookie;

		#region IPTxShTreeEvents Members

		/// <summary>
		/// Every callback below follows one pattern: forward the arguments unchanged to the
		/// attached handler, or do nothing when none is attached.
		/// </summary>
		public void OnAfterCheck(IPTxShTreeNode a, bool b)
		{
			if (m_OnAfterCheckDelegate != null)
			{
				m_OnAfterCheckDelegate(a, b);
				return;
			}
		}

		/// <summary>
		/// The value passed by ref lets the handler report a result back to the native control; if
		/// no handler is attached, the value is left as the control sent it.
		/// </summary>
		public void OnOleCompleteDrag(ref int a)
		{
			if (m_OnOleCompleteDragDelegate != null)
			{
				m_OnOleCompleteDragDelegate(ref a);
				return;
			}
		}

		public void OnOleGiveFeedback(ref int a, ref bool b)
		{
			if (m_OnOleGiveFeedbackDelegate != null)
			{
				m_OnOleGiveFeedbackDelegate(ref a, ref b);
				return;
			}
		}

		public void OnOleStartDrag(IPTxDataObject a, ref int b)
		{
			if (m_OnOleStartDragDelegate != null)
			{
				m_OnOleStartDragDelegate(a, ref b);
				return;
			}
		}

		/// <summary>
		/// The ref arguments carry values the handler may change for the control to read
		/// afterwards; the float pair is passed through as received.
		/// </summary>
		public void OnOleDragDrop(IPTxDataObject a, ref int b, ref short c, ref short d, float e, float f)
		{
			if (m_OnOleDragDropDelegate != null)
			{
				m_OnOleDragDropDelegate(a, ref b, ref c, ref d, e, f);
				return;
			}
		}

		public void OnOleDragOver(IPTxDataObject a, ref int b, ref short c, ref short d, float e, float f, short g)
		{
			if (m_OnOleDragOverDelegate != null)
			{
				m_OnOleDragOverDelegate(a, ref b, ref c, ref d, e, f, g);
				return;
			}
		}

		/// <summary>
		/// The handler may set the ref flag, and the control reads it back after the call returns.
		/// </summary>
		public void OnNodeContextMenu(IPTxShTreeNode a, float b, float c, ref bool d)
		{
			if (m_OnNodeContextMenuDelegate != null)
			{
				m_OnNodeContextMenuDelegate(a, b, c, ref d);
				return;
			}
		}

		public void OnAfterShellMenuSelection(IPTxShTreeNode a, int b, ref bool c)
		{
			if (m_OnAfterShellMenuSelectionDelegate != null)
			{
				m_OnAfterShellMenuSelectionDelegate(a, b, ref c);
				return;
			}
		}

		/// <summary>
		/// The menu, node and int are forwarded as received; only the ref flag can carry a result
		/// back to the control.
		/// </summary>
		public void OnBeforeShellMenuPopup(DorraFenContextMenu a, IPTxShTreeNode b, int c, ref bool d)
		{
			if (m_OnBeforeShellMenuPopupDelegate != null)
			{
				m_OnBeforeShellMenuPopupDelegate(a, b, c, ref d);
				return;
			}
		}

		public void OnAfterFill()
		{
			if (m_OnAfterFillDelegate != null)
			{
				m_OnAfterFillDelegate();
				return;
			}
		}

		public void OnBeforeFill()
		{
			if (m_OnBeforeFillDelegate != null)
			{
				m_OnBeforeFillDelegate();
				return;
			}
		}

		public void OnAfterSelChange(IPTxShTreeNode a)
		{
			if (m_OnAfterSelChangeDelegate != null)
			{
				m_OnAfterSelChangeDelegate(a);
				return;
			}
		}

		/// <summary>
		/// When no handler is attached, an out flag goes back as false, and every ref argument
		/// in this class goes back to the control exactly as it arrived.
		/// </summary>
		public void OnBeforeSelChange(IPTxShTreeNode a, out bool b)
		{
			b = false;
			if (m_OnBeforeSelChangeDelegate != null)
			{
				// The handler takes this flag as out, so it must assign it and cannot read the
				// value the control passed in; whatever it assigns goes back to the control.
				m_OnBeforeSelChangeDelegate(a, out b);
				return;
			}
		}

		public void OnPopupHint(string a)
		{
			if (m_OnPopupHintDelegate != null)
			{
				m_OnPopupHintDelegate(a);
				return;
			}
		}

		public void OnAfterAddItem(IPTxShTreeNode a)
		{
			if (m_OnAfterAddItemDelegate != null)
			{
				m_OnAfterAddItemDelegate(a);
				return;
			}
		}

		public void OnBeforeAddItem(IPTxShTreeNode a, out bool b)
		{
			b = false;
			if (m_OnBeforeAddItemDelegate != null)
			{
				m_OnBeforeAddItemDelegate(a, out b);
				return;
			}
		}

		public void OnDblClick()
		{
			if (m_OnDblClickDelegate != null)
			{
				m_OnDblClickDelegate();
				return;
			}
		}

		public void OnClick()
		{
			if (m_OnClickDelegate != null)
			{
				m_OnClickDelegate();
				return;
			}
		}

		public void OnMouseUp(short a, short b, float c, float d)
		{
			if (m_OnMouseUpDelegate != null)
			{
				m_OnMouseUpDelegate(a, b, c, d);
				return;
			}
		}

		public void OnMouseMove(short a, short b, float c, float d)
		{
			if (m_OnMouseMoveDelegate != null)
			{
				m_OnMouseMoveDelegate(a, b, c, d);
				return;
			}
		}

		public void OnMouseDown(short a, short b, float c, float d)
		{
			if (m_OnMouseDownDelegate != null)
			{
				m_OnMouseDownDelegate(a, b, c, d);
				return;
			}
		}

		/// <summary>
		/// The key code is passed by ref, so the handler may change it before the control goes on
		/// handling the key.
		/// </summary>
		public void OnKeyPress(ref short a)
		{
			if (m_OnKeyPressDelegate != null)
			{
				m_OnKeyPressDelegate(ref a);
				return;
			}
		}

		public void OnKeyUp(ref short a, short b)
		{
			if (m_OnKeyUpDelegate != null)
			{
				m_OnKeyUpDelegate(ref a, b);
				return;
			}
		}

		/// <summary>
		/// Only the first argument is by ref and can be changed by the handler; the second is
		/// passed by value.
		/// </summary>
		public void OnKeyDown(ref short a, short b)
		{
			if (m_OnKeyDownDelegate != null)
			{
				m_OnKeyDownDelegate(ref a, b);
				return;
			}
		}

		public void OnDeleteNode(IPTxShTreeNode a)
		{
			if (m_OnDeleteNodeDelegate != null)
			{
				m_OnDeleteNodeDelegate(a);
				return;
			}
		}

		public void OnAfterExpand(IPTxShTreeNode a)
		{
			if (m_OnAfterExpandDelegate != null)
			{
				m_OnAfterExpandDelegate(a);
				return;
			}
		}

		public void OnBeforeExpand(IPTxShTreeNode a, out bool b)
		{
			b = false;
			if (m_OnBeforeExpandDelegate != null)
			{
				m_OnBeforeExpandDelegate(a, out b);
				return;
			}
		}

		public void OnAfterCollapse(IPTxShTreeNode a)
		{
			if (m_OnAfterCollapseDelegate != null)
			{
				m_OnAfterCollapseDelegate(a);
				return;
			}
		}

		public void OnBeforeCollapse(IPTxShTreeNode a, out bool b)
		{
			b = false;
			if (m_OnBeforeCollapseDelegate != null)
			{
				m_OnBeforeCollapseDelegate(a, out b);
				return;
			}
		}

		public void OnAfterLabelEdit(IPTxShTreeNode a, out bool b, ref string c)
		{
			b = false;
			if (m_OnAfterLabelEditDelegate != null)
			{
				// The flag goes to the handler as out, so the handler must set it, while the label
				// string goes as ref, so the handler sees the edited text and may replace it.
				m_OnAfterLabelEditDelegate(a, out b, ref c);
				return;
			}
		}

		public void OnBeforeLabelEdit(IPTxShTreeNode a, out bool b)
		{
			b = false;
			if (m_OnBeforeLabelEditDelegate != null)
			{
				m_OnBeforeLabelEditDelegate(a, out b);
				return;
			}
		}

		#endregion

		/// <summary>
		/// Starts with no cookie and no handlers, so every notification is ignored until handlers
		/// are assigned.
		/// </summary>
		internal IPTxShTreeEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnAfterCheckDelegate = null;
			m_OnOleCompleteDragDelegate = null;
			m_OnOleGiveFeedbackDelegate = null;
			m_OnOleStartDragDelegate = null;
			m_OnOleDragDropDelegate = null;
			m_OnOleDragOverDelegate = null;
			m_OnNodeContextMenuDelegate = null;
			m_OnAfterShellMenuSelectionDelegate = null;
			m_OnBeforeShellMenuPopupDelegate = null;
			m_OnAfterFillDelegate = null;
			m_OnBeforeFillDelegate = null;
			m_OnAfterSelChangeDelegate = null;
			m_OnBeforeSelChangeDelegate = null;
			m_OnPopupHintDelegate = null;
			m_OnAfterAddItemDelegate = null;
			m_OnBeforeAddItemDelegate = null;
			m_OnDblClickDelegate = null;
			m_OnClickDelegate = null;
			m_OnMouseUpDelegate = null;
			m_OnMouseMoveDelegate = null;
			m_OnMouseDownDelegate = null;
			m_OnKeyPressDelegate = null;
			m_OnKeyUpDelegate = null;
			m_OnKeyDownDelegate = null;
			m_OnDeleteNodeDelegate = null;
			m_OnAfterExpandDelegate = null;
			m_OnBeforeExpandDelegate = null;
			m_OnAfterCollapseDelegate = null;
			m_OnBeforeCollapseDelegate = null;
			m_OnAfterLabelEditDelegate = null;
			m_OnBeforeLabelEditDelegate = null;
		}
	}
}
