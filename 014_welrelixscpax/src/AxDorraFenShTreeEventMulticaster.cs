/*
 * Adapts the tree control's event interface to ordinary .NET events on the owning
 * AxDorraFenShTree. Each callback packs its arguments into an event object, or a plain EventArgs
 * when there are none, and hands it to the parent's matching RaiseOn method with the parent as
 * sender. For every ref or out parameter, the value left in the event object after the raise is
 * copied back. This is the only way handlers can feed a result such as a cancel flag, a drag
 * effect or a replaced key to the caller. Callbacks with only by-value parameters are one-way
 * notifications.
 */
using System;
using System.Windows.Forms;
namespace welrelix.scpax
{
	public class AxDorraFenShTreeEventMulticaster : welrelix.scpax.interop.IPTxShTreeEvents
	{
		/// <summary>
		/// Set once by the constructor and never checked for null, so a null parent makes every
		/// callback throw NullReferenceException.
		/// </summary>
		private AxDorraFenShTree parent;
		
		public AxDorraFenShTreeEventMulticaster(AxDorraFenShTree parent)
		{
			this.parent = parent;
		}
		
		public virtual void OnAfterCheck(welrelix.scpax.interop.IPTxShTreeNode aCheckNode, bool aOldCheckState)
		{
			// No parameter is ref or out, so handlers can observe the check change but cannot
			// alter anything the caller sees.
			IPTxShTreeEvents_OnAfterCheckEvent e = new IPTxShTreeEvents_OnAfterCheckEvent(aCheckNode, aOldCheckState);
			parent.RaiseOnOnAfterCheck(parent, e);
		}
		
		public virtual void OnOleCompleteDrag(ref int aEffect)
		{
			IPTxShTreeEvents_OnOleCompleteDragEvent e = new IPTxShTreeEvents_OnOleCompleteDragEvent(aEffect);
			// The raise must finish before the copy-back below. If a handler throws, the copy-back
			// is skipped and aEffect keeps the value it came in with.
			parent.RaiseOnOnOleCompleteDrag(parent, e);
			// The caller receives whatever e.aEffect holds once RaiseOnOnOleCompleteDrag returns.
			aEffect = e.aEffect;
		}
		
		public virtual void OnOleGiveFeedback(ref int aEffect, ref bool aDefaultCursors)
		{
			IPTxShTreeEvents_OnOleGiveFeedbackEvent e = new IPTxShTreeEvents_OnOleGiveFeedbackEvent(aEffect, aDefaultCursors);
			parent.RaiseOnOnOleGiveFeedback(parent, e);
			aEffect = e.aEffect;
			// Both ref values are written back, so a handler can change the drop effect and the
			// cursor choice independently.
			aDefaultCursors = e.aDefaultCursors;
		}
		
		public virtual void OnOleStartDrag(welrelix.scpax.interop.IPTxDataObject aData, ref int aAllowedEffects)
		{
			IPTxShTreeEvents_OnOleStartDragEvent e = new IPTxShTreeEvents_OnOleStartDragEvent(aData, aAllowedEffects);
			parent.RaiseOnOnOleStartDrag(parent, e);
			// The allowed effects that handlers leave in the event object become the set the
			// caller works with for this drag.
			aAllowedEffects = e.aAllowedEffects;
		}
		
		public virtual void OnOleDragDrop(welrelix.scpax.interop.IPTxDataObject aData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay)
		{
			IPTxShTreeEvents_OnOleDragDropEvent e = new IPTxShTreeEvents_OnOleDragDropEvent(aData, aEffect, aButton, aShift, ax, ay);
			parent.RaiseOnOnOleDragDrop(parent, e);
			// Only the three ref values return. ax and ay are passed by value, so changes a
			// handler makes to the coordinates are not seen by the caller.
			aEffect = e.aEffect;
			aButton = e.aButton;
			aShift = e.aShift;
		}
		
		public virtual void OnOleDragOver(welrelix.scpax.interop.IPTxDataObject aData, ref int aEffect, ref short aButton, ref short aShift, float ax, float ay, short aState)
		{
			IPTxShTreeEvents_OnOleDragOverEvent e = new IPTxShTreeEvents_OnOleDragOverEvent(aData, aEffect, aButton, aShift, ax, ay, aState);
			parent.RaiseOnOnOleDragOver(parent, e);
			// aState is passed by value, so like ax and ay it is input only. The effect, button
			// and shift returned are those left in the event object.
			aEffect = e.aEffect;
			aButton = e.aButton;
			aShift = e.aShift;
		}
		
		public virtual void OnNodeContextMenu(welrelix.scpax.interop.IPTxShTreeNode aNode, float ax, float ay, ref bool aCancelDefaultMenu)
		{
			IPTxShTreeEvents_OnNodeContextMenuEvent e = new IPTxShTreeEvents_OnNodeContextMenuEvent(aNode, ax, ay, aCancelDefaultMenu);
			parent.RaiseOnOnNodeContextMenu(parent, e);
			// A handler asks the caller to suppress its default menu by setting
			// e.aCancelDefaultMenu. Otherwise the incoming value passes back.
			aCancelDefaultMenu = e.aCancelDefaultMenu;
		}
		
		public virtual void OnAfterShellMenuSelection(welrelix.scpax.interop.IPTxShTreeNode aSelectedNode, int aSelectedMenuId, ref bool aCancelDefaultBehaviour)
		{
			IPTxShTreeEvents_OnAfterShellMenuSelectionEvent e = new IPTxShTreeEvents_OnAfterShellMenuSelectionEvent(aSelectedNode, aSelectedMenuId, aCancelDefaultBehaviour);
			parent.RaiseOnOnAfterShellMenuSelection(parent, e);
			aCancelDefaultBehaviour = e.aCancelDefaultBehaviour;
		}
		
		public virtual void OnBeforeShellMenuPopup(welrelix.scpax.interop.DorraFenContextMenu aMenu, welrelix.scpax.interop.IPTxShTreeNode aSelectedNode, int aNextCustomMenuId, ref bool aCancelMenu)
		{
			IPTxShTreeEvents_OnBeforeShellMenuPopupEvent e = new IPTxShTreeEvents_OnBeforeShellMenuPopupEvent(aMenu, aSelectedNode, aNextCustomMenuId, aCancelMenu);
			parent.RaiseOnOnBeforeShellMenuPopup(parent, e);
			// The menu object itself is passed by reference type, so handlers can work on it
			// directly. Only the cancel flag is copied back explicitly.
			aCancelMenu = e.aCancelMenu;
		}
		
		public virtual void OnAfterFill()
		{
			// The fill events carry no data, so a plain EventArgs is enough and nothing is
			// returned.
			EventArgs e = new EventArgs();
			parent.RaiseOnOnAfterFill(parent, e);
		}
		
		public virtual void OnBeforeFill()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnBeforeFill(parent, e);
		}
		
		public virtual void OnAfterSelChange(welrelix.scpax.interop.IPTxShTreeNode aSelectedNode)
		{
			IPTxShTreeEvents_OnAfterSelChangeEvent e = new IPTxShTreeEvents_OnAfterSelChangeEvent(aSelectedNode);
			parent.RaiseOnOnAfterSelChange(parent, e);
		}
		
		public virtual void OnBeforeSelChange(welrelix.scpax.interop.IPTxShTreeNode aNodeToSelect, out bool aCancel)
		{
			// aCancel is an out parameter, so it has no incoming value to pass to the constructor.
			// The language requires it to be assigned before returning, which is done from the
			// event object.
			IPTxShTreeEvents_OnBeforeSelChangeEvent e = new IPTxShTreeEvents_OnBeforeSelChangeEvent(aNodeToSelect);
			parent.RaiseOnOnBeforeSelChange(parent, e);
			aCancel = e.aCancel;
		}
		
		public virtual void OnPopupHint(string aHint)
		{
			// The hint text is passed one-way. Handlers cannot replace what the caller displays.
			IPTxShTreeEvents_OnPopupHintEvent e = new IPTxShTreeEvents_OnPopupHintEvent(aHint);
			parent.RaiseOnOnPopupHint(parent, e);
		}
		
		public virtual void OnAfterAddItem(welrelix.scpax.interop.IPTxShTreeNode aNode)
		{
			IPTxShTreeEvents_OnAfterAddItemEvent e = new IPTxShTreeEvents_OnAfterAddItemEvent(aNode);
			parent.RaiseOnOnAfterAddItem(parent, e);
		}
		
		public virtual void OnBeforeAddItem(welrelix.scpax.interop.IPTxShTreeNode aNode, out bool aCancel)
		{
			IPTxShTreeEvents_OnBeforeAddItemEvent e = new IPTxShTreeEvents_OnBeforeAddItemEvent(aNode);
			parent.RaiseOnOnBeforeAddItem(parent, e);
			aCancel = e.aCancel;
		}
		
		public virtual void OnDblClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDblClick(parent, e);
		}
		
		public virtual void OnClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnClick(parent, e);
		}
		
		public virtual void OnMouseUp(short aButton, short aShift, float ax, float ay)
		{
			IPTxShTreeEvents_OnMouseUpEvent e = new IPTxShTreeEvents_OnMouseUpEvent(aButton, aShift, ax, ay);
			// The mouse callbacks take no ref parameters, so they only report button, shift and
			// position.
			parent.RaiseOnOnMouseUp(parent, e);
		}
		
		public virtual void OnMouseMove(short aButton, short aShift, float ax, float ay)
		{
			IPTxShTreeEvents_OnMouseMoveEvent e = new IPTxShTreeEvents_OnMouseMoveEvent(aButton, aShift, ax, ay);
			parent.RaiseOnOnMouseMove(parent, e);
		}
		
		public virtual void OnMouseDown(short aButton, short aShift, float ax, float ay)
		{
			IPTxShTreeEvents_OnMouseDownEvent e = new IPTxShTreeEvents_OnMouseDownEvent(aButton, aShift, ax, ay);
			parent.RaiseOnOnMouseDown(parent, e);
		}
		
		public virtual void OnKeyPress(ref short aKeyAscii)
		{
			IPTxShTreeEvents_OnKeyPressEvent e = new IPTxShTreeEvents_OnKeyPressEvent(aKeyAscii);
			parent.RaiseOnOnKeyPress(parent, e);
			// A handler can substitute another character by changing e.aKeyAscii. The caller
			// receives the substituted value.
			aKeyAscii = e.aKeyAscii;
		}
		
		public virtual void OnKeyUp(ref short aKeyCode, short aShift)
		{
			IPTxShTreeEvents_OnKeyUpEvent e = new IPTxShTreeEvents_OnKeyUpEvent(aKeyCode, aShift);
			parent.RaiseOnOnKeyUp(parent, e);
			// Only the key code is copied back. aShift is passed by value and is input only.
			aKeyCode = e.aKeyCode;
		}
		
		public virtual void OnKeyDown(ref short aKeyCode, short aShift)
		{
			IPTxShTreeEvents_OnKeyDownEvent e = new IPTxShTreeEvents_OnKeyDownEvent(aKeyCode, aShift);
			parent.RaiseOnOnKeyDown(parent, e);
			aKeyCode = e.aKeyCode;
		}
		
		public virtual void OnDeleteNode(welrelix.scpax.interop.IPTxShTreeNode aNode)
		{
			IPTxShTreeEvents_OnDeleteNodeEvent e = new IPTxShTreeEvents_OnDeleteNodeEvent(aNode);
			parent.RaiseOnOnDeleteNode(parent, e);
		}
		
		public virtual void OnAfterExpand(welrelix.scpax.interop.IPTxShTreeNode aNode)
		{
			IPTxShTreeEvents_OnAfterExpandEvent e = new IPTxShTreeEvents_OnAfterExpandEvent(aNode);
			parent.RaiseOnOnAfterExpand(parent, e);
		}
		
		public virtual void OnBeforeExpand(welrelix.scpax.interop.IPTxShTreeNode aNode, out bool aCancel)
		{
			IPTxShTreeEvents_OnBeforeExpandEvent e = new IPTxShTreeEvents_OnBeforeExpandEvent(aNode);
			parent.RaiseOnOnBeforeExpand(parent, e);
			// The expand proceeds or is vetoed according to the e.aCancel value left by the
			// handlers, and the collapse, add and selection variants work the same way.
			aCancel = e.aCancel;
		}
		
		public virtual void OnAfterCollapse(welrelix.scpax.interop.IPTxShTreeNode aNode)
		{
			IPTxShTreeEvents_OnAfterCollapseEvent e = new IPTxShTreeEvents_OnAfterCollapseEvent(aNode);
			parent.RaiseOnOnAfterCollapse(parent, e);
		}
		
		public virtual void OnBeforeCollapse(welrelix.scpax.interop.IPTxShTreeNode aNode, out bool aCancel)
		{
			IPTxShTreeEvents_OnBeforeCollapseEvent e = new IPTxShTreeEvents_OnBeforeCollapseEvent(aNode);
			parent.RaiseOnOnBeforeCollapse(parent, e);
			aCancel = e.aCancel;
		}
		
		public virtual void OnAfterLabelEdit(welrelix.scpax.interop.IPTxShTreeNode aNode, out bool aCancel, ref string aNewString)
		{
			// aNewString enters the event object as the proposed label. aCancel, being out, has no
			// incoming value.
			IPTxShTreeEvents_OnAfterLabelEditEvent e = new IPTxShTreeEvents_OnAfterLabelEditEvent(aNode, aNewString);
			parent.RaiseOnOnAfterLabelEdit(parent, e);
			aCancel = e.aCancel;
			// The returned label is whatever e.aNewString holds after the handlers run, so a
			// handler can rewrite the edited text as well as cancel it.
			aNewString = e.aNewString;
		}
		
		public virtual void OnBeforeLabelEdit(welrelix.scpax.interop.IPTxShTreeNode aNode, out bool aCancel)
		{
			IPTxShTreeEvents_OnBeforeLabelEditEvent e = new IPTxShTreeEvents_OnBeforeLabelEditEvent(aNode);
			parent.RaiseOnOnBeforeLabelEdit(parent, e);
			// Returns the cancel flag the handlers left, as the other out-parameter callbacks do.
			aCancel = e.aCancel;
		}
	}
}
