/*
 * Turns each group event callback into a .NET event on the owning control. Click and double-click
 * callbacks get a fresh empty EventArgs. Each mouse callback wraps its button, shift and
 * coordinates in its own argument object. The matching RaiseOn method on the parent then delivers
 * the event.
 */
using System;
namespace welrelix.scpax
{
	/// <summary>
	/// Receives the panel's event interface calls and raises each one on the owning control, with
	/// the control as sender.
	/// </summary>
	public class AxDorraFenGroupEventMulticaster : welrelix.scpax.interop.IPTxGroupEvents
	{
		/// <summary>
		/// Set only by the constructor and dereferenced by every callback, so a null parent makes
		/// each callback throw NullReferenceException.
		/// </summary>
		private AxDorraFenGroup parent;
		
		public AxDorraFenGroupEventMulticaster(AxDorraFenGroup parent)
		{
			this.parent = parent;
		}
		
		public virtual void OnClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnClick(parent, e);
		}
		
		public virtual void OnDblClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDblClick(parent, e);
		}
		
		public virtual void OnMouseDown(short aButton, short aShift, float ax, float ay)
		{
			IPTxGroupEvents_OnMouseDownEvent e = new IPTxGroupEvents_OnMouseDownEvent(aButton, aShift, ax, ay);
			parent.RaiseOnOnMouseDown(parent, e);
		}
		
		public virtual void OnMouseMove(short aButton, short aShift, float ax, float ay)
		{
			IPTxGroupEvents_OnMouseMoveEvent e = new IPTxGroupEvents_OnMouseMoveEvent(aButton, aShift, ax, ay);
			parent.RaiseOnOnMouseMove(parent, e);
		}
		
		public virtual void OnMouseUp(short aButton, short aShift, float ax, float ay)
		{
			IPTxGroupEvents_OnMouseUpEvent e = new IPTxGroupEvents_OnMouseUpEvent(aButton, aShift, ax, ay);
			parent.RaiseOnOnMouseUp(parent, e);
		}
	}
}
