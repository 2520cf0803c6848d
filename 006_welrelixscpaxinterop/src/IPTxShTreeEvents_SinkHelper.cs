/*
 * Relays each callback of the IPTxShTreeEvents interface to a .NET delegate held in a matching
 * public field of IPTxShTreeEvents_SinkHelper. Code in the same assembly creates the helper
 * through its internal constructor and assigns the fields it wants. It then hands the object to
 * whatever raises these callbacks. Each interface method checks its own field and, when a handler
 * is present, calls it with the same arguments. Values that handlers write to ref and out
 * parameters travel back to the caller, which is how cancel flags, drop effects, key codes and
 * edited label text are returned.
 */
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
		/// Each handler field serves the interface method with the same event name and starts as
		/// null. Assigning a combined (multicast) delegate makes one callback run every attached
		/// handler in order.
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
		/// The constructor sets this to zero, and no method in this class reads or changes it, so
		/// any other value must be stored by code that holds the helper.
		/// </summary>
		public int m_dwCookie;

		#region IPTxShTreeEvents Members

		/// <summary>
		/// The node and the check state from before the change are passed by value, so nothing a
		/// handler does to them reaches the caller.
		/// </summary>
		public void OnAfterCheck(IPTxShTreeNode aCheckNode, bool aOldCheckState)
		{
			if (m_OnAfterCheckDelegate != null)
			{
				m_OnAfterCheckDelegate(aCheckNode, aOldCheckState);
			}
		}

		/// <summary>
		/// aEffect is passed by reference, so whatever value the handler leaves in it is what the
		/// caller reads back after the call.
		/// </summary>
		public void OnOleCompleteDrag(ref int aEffect)
		{
			if (m_OnOleCompleteDragDelegate != null)
			{
				m_OnOleCompleteDragDelegate(ref aEffect);
			}
		}

		/// <summary>
		/// Both arguments are ref and go back to the caller once the handler returns, so a handler
		/// can overwrite either value.
		/// </summary>
		public void OnOleGiveFeedback(ref int aEffect, ref bool aDefaultCursors)
		{
			if (m_OnOleGiveFeedbackDelegate != null)
			{
				m_OnOleGiveFeedbackDelegate(ref aEffect, ref aDefaultCursors);
			}
		}

		/// <summary>
		/// AData is passed through as is, while aAllowedEffects is ref, so a handler can replace
		/// the effects reported back to the caller.
		/// </summary>
		public void OnOleStartDrag(IPTxDataObject AData, ref int aAllowedEffects)
		{
			if (m_OnOleStartDragDelegate != null)
			{
				m_OnOleStartDragDelegate(AData, ref aAllowedEffects);
			}
		}

		/// <summary>
		/// aEffect, aButton and aShift come back with any change the handler made, while the
		/// coordinates ax and ay are by value and cannot be changed for the caller.
		/// </summary>
		public void OnOleDragDrop(IPTxDataObject AData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay)
		{
			if (m_OnOleDragDropDelegate != null)
			{
				m_OnOleDragDropDelegate(AData, ref aEffect, ref aButton, ref aShift, ax, ay);
			}
		}

		/// <summary>
		/// Has the same ref and value split as OnOleDragDrop, plus aState, which is passed by
		/// value.
		/// </summary>
		public void OnOleDragOver(IPTxDataObject AData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay, short aState)
		{
			if (m_OnOleDragOverDelegate != null)
			{
				m_OnOleDragOverDelegate(AData, ref aEffect, ref aButton, ref aShift, ax, ay, aState);
			}
		}

		/// <summary>
		/// With combined handlers, the second sees the aCancelDefaultMenu value the first left,
		/// because a ref argument is one shared location for the whole invocation list.
		/// </summary>
		public void OnNodeContextMenu(IPTxShTreeNode aNode, float ax, float ay, ref bool aCancelDefaultMenu)
		{
			if (m_OnNodeContextMenuDelegate != null)
			{
				m_OnNodeContextMenuDelegate(aNode, ax, ay, ref aCancelDefaultMenu);
			}
		}

		public void OnAfterShellMenuSelection(IPTxShTreeNode aSelectedNode, int aSelectedMenuId, ref bool aCancelDefaultBehaviour)
		{
			if (m_OnAfterShellMenuSelectionDelegate != null)
			{
				m_OnAfterShellMenuSelectionDelegate(aSelectedNode, aSelectedMenuId, ref aCancelDefaultBehaviour);
			}
		}

		/// <summary>
		/// aNextCustomMenuId is by value, and only aCancelMenu can carry a handler's decision back
		/// to the caller.
		/// </summary>
		public void OnBeforeShellMenuPopup(DorraFenContextMenu aMenu, IPTxShTreeNode aSelectedNode, int aNextCustomMenuId, ref bool aCancelMenu)
		{
			if (m_OnBeforeShellMenuPopupDelegate != null)
			{
				m_OnBeforeShellMenuPopupDelegate(aMenu, aSelectedNode, aNextCustomMenuId, ref aCancelMenu);
			}
		}

		/// <summary>
		/// OnAfterFill and OnBeforeFill take no arguments, so their handlers can only react and
		/// return nothing to the caller.
		/// </summary>
		public void OnAfterFill()
		{
			if (m_OnAfterFillDelegate != null)
			{
				m_OnAfterFillDelegate();
			}
		}

		public void OnBeforeFill()
		{
			if (m_OnBeforeFillDelegate != null)
			{
				m_OnBeforeFillDelegate();
			}
		}

		public void OnAfterSelChange(IPTxShTreeNode aSelectedNode)
		{
			if (m_OnAfterSelChangeDelegate != null)
			{
				m_OnAfterSelChangeDelegate(aSelectedNode);
			}
		}

		/// <summary>
		/// When no handler is attached, an out flag goes back as false, and every ref argument
		/// in this class goes back to the control exactly as it arrived.
		/// </summary>
		public void OnBeforeSelChange(IPTxShTreeNode aNodeToSelect, out bool aCancel)
		{
			// C# requires every out parameter to be assigned before the method returns, and this
			// assignment meets that when the field is null. With handlers A and B combined, if A
			// sets aCancel to true and B then sets false, the caller gets false, because the last
			// handler's assignment wins.
			aCancel = false;
			if (m_OnBeforeSelChangeDelegate != null)
			{
				m_OnBeforeSelChangeDelegate(aNodeToSelect, out aCancel);
			}
		}

		public void OnPopupHint(string aHint)
		{
			if (m_OnPopupHintDelegate != null)
			{
				m_OnPopupHintDelegate(aHint);
			}
		}

		public void OnAfterAddItem(IPTxShTreeNode aNode)
		{
			if (m_OnAfterAddItemDelegate != null)
			{
				m_OnAfterAddItemDelegate(aNode);
			}
		}

		public void OnBeforeAddItem(IPTxShTreeNode aNode, out bool aCancel)
		{
			// Uses the same out pattern as OnBeforeSelChange: aCancel is false unless the handler
			// sets it.
			aCancel = false;
			if (m_OnBeforeAddItemDelegate != null)
			{
				m_OnBeforeAddItemDelegate(aNode, out aCancel);
			}
		}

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
		/// Mouse arguments are all by value, so unlike the key events, a handler cannot alter what
		/// the caller holds.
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
		/// aKeyAscii is ref, so if a handler sets it to 0, the caller reads 0 after the call.
		/// </summary>
		public void OnKeyPress(ref short aKeyAscii)
		{
			if (m_OnKeyPressDelegate != null)
			{
				m_OnKeyPressDelegate(ref aKeyAscii);
			}
		}

		/// <summary>
		/// Only aKeyCode can be changed for the caller, because aShift is passed by value, and
		/// OnKeyDown below follows the same rule.
		/// </summary>
		public void OnKeyUp(ref short aKeyCode, short aShift)
		{
			if (m_OnKeyUpDelegate != null)
			{
				m_OnKeyUpDelegate(ref aKeyCode, aShift);
			}
		}

		public void OnKeyDown(ref short aKeyCode, short aShift)
		{
			if (m_OnKeyDownDelegate != null)
			{
				m_OnKeyDownDelegate(ref aKeyCode, aShift);
			}
		}

		public void OnDeleteNode(IPTxShTreeNode aNode)
		{
			if (m_OnDeleteNodeDelegate != null)
			{
				m_OnDeleteNodeDelegate(aNode);
			}
		}

		public void OnAfterExpand(IPTxShTreeNode aNode)
		{
			if (m_OnAfterExpandDelegate != null)
			{
				m_OnAfterExpandDelegate(aNode);
			}
		}

		public void OnBeforeExpand(IPTxShTreeNode aNode, out bool aCancel)
		{
			// A handler that sets aCancel to true returns true to the caller; if no handler is
			// attached, false goes back.
			aCancel = false;
			if (m_OnBeforeExpandDelegate != null)
			{
				m_OnBeforeExpandDelegate(aNode, out aCancel);
			}
		}

		public void OnAfterCollapse(IPTxShTreeNode aNode)
		{
			if (m_OnAfterCollapseDelegate != null)
			{
				m_OnAfterCollapseDelegate(aNode);
			}
		}

		public void OnBeforeCollapse(IPTxShTreeNode aNode, out bool aCancel)
		{
			// Uses the same default-false cancel pattern as OnBeforeExpand.
			aCancel = false;
			if (m_OnBeforeCollapseDelegate != null)
			{
				m_OnBeforeCollapseDelegate(aNode, out aCancel);
			}
		}

		public void OnAfterLabelEdit(IPTxShTreeNode aNode, out bool aCancel, ref string aNewString)
		{
			// Two results come back. aCancel starts false as the out rule requires. aNewString
			// keeps whatever text the handler leaves, so a handler that replaces it with a trimmed
			// copy returns that trimmed text.
			aCancel = false;
			if (m_OnAfterLabelEditDelegate != null)
			{
				m_OnAfterLabelEditDelegate(aNode, out aCancel, ref aNewString);
			}
		}

		public void OnBeforeLabelEdit(IPTxShTreeNode aNode, out bool aCancel)
		{
			// Uses the same default-false cancel pattern as the other Before methods.
			aCancel = false;
			if (m_OnBeforeLabelEditDelegate != null)
			{
				m_OnBeforeLabelEditDelegate(aNode, out aCancel);
			}
		}

		#endregion

		/// <summary>
		/// Because the constructor is internal, only code in this assembly can create a sink. The
		/// explicit zero and null assignments repeat the defaults the runtime already gives fields,
		/// so a new helper starts with no handlers attached.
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
