/*
 * Holds the arguments of list-control events, one small class per event, with no logic beyond a
 * constructor that assigns each parameter to the public field of the same name, in declaration
 * order. The classes share no state and no base type, so classes with the same fields are still
 * separate types. Values are stored unchanged: no null, range or consistency checks run. Because
 * the fields are writable, any code holding an instance can read or replace a value after
 * construction.
 */
using System.Windows.Forms;

namespace welrelix.scpax
{
	/// <summary>
	/// Stores only the state the item had before the check change. Unlike the before-check class,
	/// it keeps no new state and no allow flag.
	/// </summary>
	public class IPTxShListEvents_OnAfterCheckEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aCheckItem;
		public bool aOldCheckState;

		public IPTxShListEvents_OnAfterCheckEvent(welrelix.scpax.interop.IPTxShListItem aCheckItem, bool aOldCheckState)
		{
			this.aCheckItem = aCheckItem;
			this.aOldCheckState = aOldCheckState;
		}
	}
	/// <summary>
	/// The constructor does not derive aAllowCheck from aNewCheckState. Both are taken as given, so
	/// a receiver can later overwrite either one independently.
	/// </summary>
	public class IPTxShListEvents_OnBeforeCheckEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aCheckItem;
		public bool aNewCheckState;
		public bool aAllowCheck;

		/// <summary>
		/// A null aCheckItem is accepted and stored, because nothing here checks it.
		/// </summary>
		public IPTxShListEvents_OnBeforeCheckEvent(welrelix.scpax.interop.IPTxShListItem aCheckItem, bool aNewCheckState, bool aAllowCheck)
		{
			this.aCheckItem = aCheckItem;
			this.aNewCheckState = aNewCheckState;
			this.aAllowCheck = aAllowCheck;
		}
	}
	/// <summary>
	/// Any int is kept as aEffect, including zero or a negative value, since no range is enforced.
	/// </summary>
	public class IPTxShListEvents_OnOleCompleteDragEvent
	{
		public int aEffect;

		public IPTxShListEvents_OnOleCompleteDragEvent(int aEffect)
		{
			this.aEffect = aEffect;
		}
	}
	/// <summary>
	/// aDefaultCursors is stored next to aEffect with no link between them. Setting one does not
	/// change the other.
	/// </summary>
	public class IPTxShListEvents_OnOleGiveFeedbackEvent
	{
		public int aEffect;
		public bool aDefaultCursors;

		public IPTxShListEvents_OnOleGiveFeedbackEvent(int aEffect, bool aDefaultCursors)
		{
			this.aEffect = aEffect;
			this.aDefaultCursors = aDefaultCursors;
		}
	}
	/// <summary>
	/// Stores the data object reference itself, so later changes made through aData are seen by
	/// every holder of this instance.
	/// </summary>
	public class IPTxShListEvents_OnOleStartDragEvent
	{
		public welrelix.scpax.interop.IPTxDataObject aData;
		public int aAllowedEffects;

		public IPTxShListEvents_OnOleStartDragEvent(welrelix.scpax.interop.IPTxDataObject aData, int aAllowedEffects)
		{
			this.aData = aData;
			this.aAllowedEffects = aAllowedEffects;
		}
	}
	/// <summary>
	/// Has the same fields as the drag-over class except aState. The two types are unrelated, so
	/// editing one does not change the other.
	/// </summary>
	public class IPTxShListEvents_OnOleDragDropEvent
	{
		public welrelix.scpax.interop.IPTxDataObject aData;
		public int aEffect;
		public short aButton;
		public short aShift;
		/// <summary>
		/// The coordinates are floats stored exactly as passed, with no rounding or conversion to
		/// integer pixels.
		/// </summary>
		public float ax;
		public float ay;

		public IPTxShListEvents_OnOleDragDropEvent(welrelix.scpax.interop.IPTxDataObject aData, int aEffect, short aButton, short aShift, float ax, float ay)
		{
			this.aData = aData;
			this.aEffect = aEffect;
			this.aButton = aButton;
			this.aShift = aShift;
			this.ax = ax;
			this.ay = ay;
		}
	}
	/// <summary>
	/// aState is the only field this class has that the drop class lacks. It is stored as a short
	/// with no check.
	/// </summary>
	public class IPTxShListEvents_OnOleDragOverEvent
	{
		public welrelix.scpax.interop.IPTxDataObject aData;
		public int aEffect;
		public short aButton;
		public short aShift;
		public float ax;
		public float ay;
		public short aState;

		public IPTxShListEvents_OnOleDragOverEvent(welrelix.scpax.interop.IPTxDataObject aData, int aEffect, short aButton, short aShift, float ax, float ay, short aState)
		{
			this.aData = aData;
			this.aEffect = aEffect;
			this.aButton = aButton;
			this.aShift = aShift;
			this.ax = ax;
			this.ay = ay;
			this.aState = aState;
		}
	}
	/// <summary>
	/// Combines the item, a float position and aCancelDefaultMenu, which starts at whatever value
	/// the caller passes in.
	/// </summary>
	public class IPTxShListEvents_OnItemContextMenuEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;
		public float ax;
		public float ay;
		public bool aCancelDefaultMenu;

		public IPTxShListEvents_OnItemContextMenuEvent(welrelix.scpax.interop.IPTxShListItem aItem, float ax, float ay, bool aCancelDefaultMenu)
		{
			this.aItem = aItem;
			this.ax = ax;
			this.ay = ay;
			this.aCancelDefaultMenu = aCancelDefaultMenu;
		}
	}
	/// <summary>
	/// aSelectedMenuItemId is kept as a plain int. This class does not compare it with
	/// aNextCustomMenuId from the popup class.
	/// </summary>
	public class IPTxShListEvents_OnAfterShellMenuSelectionEvent
	{
		public welrelix.scpax.interop.IPTxShListSearch aSelectedItems;
		public int aSelectedMenuItemId;
		public bool aCancelDefaultBehaviour;

		public IPTxShListEvents_OnAfterShellMenuSelectionEvent(welrelix.scpax.interop.IPTxShListSearch aSelectedItems, int aSelectedMenuItemId, bool aCancelDefaultBehaviour)
		{
			this.aSelectedItems = aSelectedItems;
			this.aSelectedMenuItemId = aSelectedMenuItemId;
			this.aCancelDefaultBehaviour = aCancelDefaultBehaviour;
		}
	}
	/// <summary>
	/// Carries the menu, the selection and a numeric id together, so a receiver has all three in
	/// one object.
	/// </summary>
	public class IPTxShListEvents_OnBeforeShellMenuPopupEvent
	{
		public welrelix.scpax.interop.DorraFenContextMenu aMenu;
		public welrelix.scpax.interop.IPTxShListSearch aSelectedItems;
		/// <summary>
		/// The class stores aNextCustomMenuId as given and never increments it. Any assignment of
		/// ids happens in the code that reads this field.
		/// </summary>
		public int aNextCustomMenuId;
		public bool aCancelMenu;


		public IPTxShListEvents_OnBeforeShellMenuPopupEvent(welrelix.scpax.interop.DorraFenContextMenu aMenu, welrelix.scpax.interop.IPTxShListSearch aSelectedItems, int aNextCustomMenuId, bool aCancelMenu)
		{
			this.aMenu = aMenu;
			this.aSelectedItems = aSelectedItems;
			this.aNextCustomMenuId = aNextCustomMenuId;
			this.aCancelMenu = aCancelMenu;
		}
	}
	/// <summary>
	/// Holds a single flag whose starting value comes from the constructor argument, not from a
	/// default.
	/// </summary>
	public class IPTxShListEvents_OnBeforeOpenEvent
	{
		public bool aHandled;

		public IPTxShListEvents_OnBeforeOpenEvent(bool aHandled)
		{
			this.aHandled = aHandled;
		}
	}
	/// <summary>
	/// Holds one item reference and no cancel flag, unlike the before-state class that follows.
	/// </summary>
	public class IPTxShListEvents_OnAfterStateChangeEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;

		public IPTxShListEvents_OnAfterStateChangeEvent(welrelix.scpax.interop.IPTxShListItem aItem)
		{
			this.aItem = aItem;
		}
	}
	/// <summary>
	/// aCancel is stored as passed. For example, constructing with false leaves it false until some
	/// holder assigns true.
	/// </summary>
	public class IPTxShListEvents_OnBeforeStateChangeEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;
		public bool aCancel;

		public IPTxShListEvents_OnBeforeStateChangeEvent(welrelix.scpax.interop.IPTxShListItem aItem, bool aCancel)
		{
			this.aItem = aItem;
			this.aCancel = aCancel;
		}
	}
	public class IPTxShListEvents_OnAfterSelectionChangeEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;

		public IPTxShListEvents_OnAfterSelectionChangeEvent(welrelix.scpax.interop.IPTxShListItem aItem)
		{
			this.aItem = aItem;
		}
	}
	public class IPTxShListEvents_OnBeforeSelectionChangeEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;
		public bool aCancel;

		public IPTxShListEvents_OnBeforeSelectionChangeEvent(welrelix.scpax.interop.IPTxShListItem aItem, bool aCancel)
		{
			this.aItem = aItem;
			this.aCancel = aCancel;
		}
	}
	/// <summary>
	/// A null or empty aHint is stored unchanged, since the constructor does no checks.
	/// </summary>
	public class IPTxShListEvents_OnPopupHintEvent
	{
		public string aHint;

		public IPTxShListEvents_OnPopupHintEvent(string aHint)
		{
			this.aHint = aHint;
		}
	}
	public class IPTxShListEvents_OnDeleteItemEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;

		public IPTxShListEvents_OnDeleteItemEvent(welrelix.scpax.interop.IPTxShListItem aItem)
		{
			this.aItem = aItem;
		}
	}
	/// <summary>
	/// The mouse-up, move and down classes have identical fields but are distinct types. An
	/// instance of one cannot be passed where another is expected.
	/// </summary>
	public class IPTxShListEvents_OnMouseUpEvent
	{
		public short aButton;
		public short aShift;
		public float ax;
		public float ay;

		public IPTxShListEvents_OnMouseUpEvent(short aButton, short aShift, float ax, float ay)
		{
			this.aButton = aButton;
			this.aShift = aShift;
			this.ax = ax;
			this.ay = ay;
		}
	}
	public class IPTxShListEvents_OnMouseMoveEvent
	{
		public short aButton;
		public short aShift;
		public float ax;
		public float ay;

		public IPTxShListEvents_OnMouseMoveEvent(short aButton, short aShift, float ax, float ay)
		{
			this.aButton = aButton;
			this.aShift = aShift;
			this.ax = ax;
			this.ay = ay;
		}
	}
	public class IPTxShListEvents_OnMouseDownEvent
	{
		public short aButton;
		public short aShift;
		public float ax;
		public float ay;

		public IPTxShListEvents_OnMouseDownEvent(short aButton, short aShift, float ax, float ay)
		{
			this.aButton = aButton;
			this.aShift = aShift;
			this.ax = ax;
			this.ay = ay;
		}
	}
	/// <summary>
	/// aNewLabel and aCancel are independent. A receiver may replace the label text, set the flag,
	/// or do both.
	/// </summary>
	public class IPTxShListEvents_OnAfterLabelEditEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;
		public string aNewLabel;
		public bool aCancel;

		public IPTxShListEvents_OnAfterLabelEditEvent(welrelix.scpax.interop.IPTxShListItem aItem, string aNewLabel, bool aCancel)
		{
			this.aItem = aItem;
			this.aNewLabel = aNewLabel;
			this.aCancel = aCancel;
		}
	}
	public class IPTxShListEvents_OnBeforeLabelEditEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;
		public bool aCancel;

		public IPTxShListEvents_OnBeforeLabelEditEvent(welrelix.scpax.interop.IPTxShListItem aItem, bool aCancel)
		{
			this.aItem = aItem;
			this.aCancel = aCancel;
		}
	}
	/// <summary>
	/// The key value is held in a short, so it covers −32768 to 32767 with no narrowing inside the
	/// class.
	/// </summary>
	public class IPTxShListEvents_OnKeyPressEvent
	{
		public short aKeyAscii;

		public IPTxShListEvents_OnKeyPressEvent(short aKeyAscii)
		{
			this.aKeyAscii = aKeyAscii;
		}
	}
	/// <summary>
	/// Key-up and key-down have the same shape: a key code and a shift value, both shorts stored
	/// unchanged.
	/// </summary>
	public class IPTxShListEvents_OnKeyUpEvent
	{
		public short aKeyCode;
		public short aShift;

		public IPTxShListEvents_OnKeyUpEvent(short aKeyCode, short aShift)
		{
			this.aKeyCode = aKeyCode;
			this.aShift = aShift;
		}
	}
	public class IPTxShListEvents_OnKeyDownEvent
	{
		public short aKeyCode;
		public short aShift;

		public IPTxShListEvents_OnKeyDownEvent(short aKeyCode, short aShift)
		{
			this.aKeyCode = aKeyCode;
			this.aShift = aShift;
		}
	}
	/// <summary>
	/// Like the other after-classes, it carries only the item and no cancel flag.
	/// </summary>
	public class IPTxShListEvents_OnAfterAddItemEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;

		public IPTxShListEvents_OnAfterAddItemEvent(welrelix.scpax.interop.IPTxShListItem aItem)
		{
			this.aItem = aItem;
		}
	}
	/// <summary>
	/// aItem may be null and aCancel may start as true. Both are kept exactly as the caller
	/// supplies them.
	/// </summary>
	public class IPTxShListEvents_OnBeforeAddItemEvent
	{
		public welrelix.scpax.interop.IPTxShListItem aItem;
		public bool aCancel;

		public IPTxShListEvents_OnBeforeAddItemEvent(welrelix.scpax.interop.IPTxShListItem aItem, bool aCancel)
		{
			this.aItem = aItem;
			this.aCancel = aCancel;
		}
	}
}
