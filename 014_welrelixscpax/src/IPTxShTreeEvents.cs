/*
 * Defines plain data holders, one per tree event, each collecting that event's arguments into
 * public fields that its constructor fills. The classes share no state and have only constructors,
 * so they can be built in any order. Several hold a bool such as aCancel that the constructor does
 * not take, so it starts as false. Because every field is public and writable, whoever holds an
 * instance can change it after construction.
 */
using welrelix.scpax.interop;

namespace welrelix.scpax
{
    /// <summary>
    /// Keeps the node together with the bool passed as aOldCheckState; no field in this class holds
    /// any other check state.
    /// </summary>
    public class IPTxShTreeEvents_OnAfterCheckEvent {
        public IPTxShTreeNode aCheckNode;
        public bool aOldCheckState;
        public IPTxShTreeEvents_OnAfterCheckEvent(IPTxShTreeNode aCheckNode, bool aOldCheckState) {
            this.aCheckNode = aCheckNode;
            this.aOldCheckState = aOldCheckState;
        }
    }


    /// <summary>
    /// aEffect is stored exactly as given, with no range or flag check.
    /// </summary>
    public class IPTxShTreeEvents_OnOleCompleteDragEvent {
        public int aEffect;
        public IPTxShTreeEvents_OnOleCompleteDragEvent(int aEffect) { this.aEffect = aEffect; }
    }


    /// <summary>
    /// Both values come straight from the constructor; nothing here checks or relates aEffect and
    /// aDefaultCursors.
    /// </summary>
    public class IPTxShTreeEvents_OnOleGiveFeedbackEvent {
        public int aEffect;
        public bool aDefaultCursors;
        public IPTxShTreeEvents_OnOleGiveFeedbackEvent(int aEffect, bool aDefaultCursors) {
            this.aEffect = aEffect;
            this.aDefaultCursors = aDefaultCursors;
        }
    }


    /// <summary>
    /// aAllowedEffects is kept as a plain int, so any value is accepted, including zero or negative
    /// numbers.
    /// </summary>
    public class IPTxShTreeEvents_OnOleStartDragEvent {
        public IPTxDataObject aData;
        public int aAllowedEffects;
        public IPTxShTreeEvents_OnOleStartDragEvent(IPTxDataObject aData, int aAllowedEffects) {
            this.aData = aData;
            this.aAllowedEffects = aAllowedEffects;
        }
    }


    /// <summary>
    /// Has the same six fields as the drag-over class below but no aState, so the two are not
    /// interchangeable even though most members match.
    /// </summary>
    public class IPTxShTreeEvents_OnOleDragDropEvent {
        public IPTxDataObject aData;
        public int aEffect;
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;
        public IPTxShTreeEvents_OnOleDragDropEvent(IPTxDataObject aData, int aEffect, short aButton, short aShift, float ax, float ay) {
            this.aData = aData;
            this.aEffect = aEffect;
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }


    /// <summary>
    /// Holds the drop fields plus aState; all seven are assigned in the order of the constructor's
    /// parameters.
    /// </summary>
    public class IPTxShTreeEvents_OnOleDragOverEvent {
        public IPTxDataObject aData;
        public int aEffect;
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;
        public short aState;
        public IPTxShTreeEvents_OnOleDragOverEvent(IPTxDataObject aData, int aEffect, short aButton, short aShift, float ax, float ay, short aState) {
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
    /// Unlike the classes with aCancel, this one takes aCancelDefaultMenu as a constructor
    /// argument, so the caller sets its starting value instead of it defaulting to false.
    /// </summary>
    public class IPTxShTreeEvents_OnNodeContextMenuEvent {
        public IPTxShTreeNode aNode;
        public float ax;
        public float ay;
        public bool aCancelDefaultMenu;
        public IPTxShTreeEvents_OnNodeContextMenuEvent(IPTxShTreeNode aNode, float ax, float ay, bool aCancelDefaultMenu) {
            this.aNode = aNode;
            this.ax = ax;
            this.ay = ay;
            this.aCancelDefaultMenu = aCancelDefaultMenu;
        }
    }


    /// <summary>
    /// aCancelDefaultBehaviour is taken from the caller, like aCancelDefaultMenu above;
    /// aSelectedMenuId is stored without checking it against any menu.
    /// </summary>
    public class IPTxShTreeEvents_OnAfterShellMenuSelectionEvent {
        public IPTxShTreeNode aSelectedNode;
        public int aSelectedMenuId;
        public bool aCancelDefaultBehaviour;
        public IPTxShTreeEvents_OnAfterShellMenuSelectionEvent(IPTxShTreeNode aSelectedNode, int aSelectedMenuId, bool aCancelDefaultBehaviour) {
            this.aSelectedNode = aSelectedNode;
            this.aSelectedMenuId = aSelectedMenuId;
            this.aCancelDefaultBehaviour = aCancelDefaultBehaviour;
        }
    }


    /// <summary>
    /// Holds four caller-supplied values; aNextCustomMenuId is stored unchanged and aCancelMenu
    /// starts at whatever the caller passes, not at false.
    /// </summary>
    public class IPTxShTreeEvents_OnBeforeShellMenuPopupEvent {
        public welrelix.scpax.interop.DorraFenContextMenu aMenu;
        public IPTxShTreeNode aSelectedNode;
        public int aNextCustomMenuId;
        public bool aCancelMenu;
        public IPTxShTreeEvents_OnBeforeShellMenuPopupEvent(welrelix.scpax.interop.DorraFenContextMenu aMenu, IPTxShTreeNode aSelectedNode, int aNextCustomMenuId, bool aCancelMenu) {
            this.aMenu = aMenu;
            this.aSelectedNode = aSelectedNode;
            this.aNextCustomMenuId = aNextCustomMenuId;
            this.aCancelMenu = aCancelMenu;
        }
    }


    /// <summary>
    /// A single-field holder; a null node is stored as null, because there is no check.
    /// </summary>
    public class IPTxShTreeEvents_OnAfterSelChangeEvent {
        public IPTxShTreeNode aSelectedNode;
        public IPTxShTreeEvents_OnAfterSelChangeEvent(IPTxShTreeNode aSelectedNode) { this.aSelectedNode = aSelectedNode; }
    }


    /// <summary>
    /// The constructor sets only aNodeToSelect, so aCancel starts false; a holder of the instance
    /// must set it to true to change it.
    /// </summary>
    public class IPTxShTreeEvents_OnBeforeSelChangeEvent {
        public IPTxShTreeNode aNodeToSelect;
        public bool aCancel;
        public IPTxShTreeEvents_OnBeforeSelChangeEvent(IPTxShTreeNode aNodeToSelect) { this.aNodeToSelect = aNodeToSelect; }
    }


    /// <summary>
    /// aHint is stored as given; null or empty strings pass through unchanged.
    /// </summary>
    public class IPTxShTreeEvents_OnPopupHintEvent {
        public string aHint;
        public IPTxShTreeEvents_OnPopupHintEvent(string aHint) { this.aHint = aHint; }
    }


    public class IPTxShTreeEvents_OnAfterAddItemEvent {
        public IPTxShTreeNode aNode;
        public IPTxShTreeEvents_OnAfterAddItemEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    /// <summary>
    /// Follows the same pattern as the before-selection class: aNode comes from the caller, and
    /// aCancel starts false until it is set.
    /// </summary>
    public class IPTxShTreeEvents_OnBeforeAddItemEvent {
        public IPTxShTreeNode aNode;
        public bool aCancel;
        public IPTxShTreeEvents_OnBeforeAddItemEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    /// <summary>
    /// The three mouse classes have the same four fields and constructor; they differ only in type,
    /// so an instance of one cannot be used as another.
    /// </summary>
    public class IPTxShTreeEvents_OnMouseUpEvent {
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;
        public IPTxShTreeEvents_OnMouseUpEvent(short aButton, short aShift, float ax, float ay) {
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }


    public class IPTxShTreeEvents_OnMouseMoveEvent {
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;
        public IPTxShTreeEvents_OnMouseMoveEvent(short aButton, short aShift, float ax, float ay) {
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }


    public class IPTxShTreeEvents_OnMouseDownEvent {
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;
        public IPTxShTreeEvents_OnMouseDownEvent(short aButton, short aShift, float ax, float ay) {
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }


    /// <summary>
    /// The key value is kept in a short; the constructor does not narrow or validate it.
    /// </summary>
    public class IPTxShTreeEvents_OnKeyPressEvent {
        public short aKeyAscii;
        public IPTxShTreeEvents_OnKeyPressEvent(short aKeyAscii) { this.aKeyAscii = aKeyAscii; }
    }


    /// <summary>
    /// Shares its fields with the key-down class below; both store aKeyCode and aShift unchanged.
    /// </summary>
    public class IPTxShTreeEvents_OnKeyUpEvent {
        public short aKeyCode;
        public short aShift;
        public IPTxShTreeEvents_OnKeyUpEvent(short aKeyCode, short aShift) {
            this.aKeyCode = aKeyCode;
            this.aShift = aShift;
        }
    }


    public class IPTxShTreeEvents_OnKeyDownEvent {
        public short aKeyCode;
        public short aShift;
        public IPTxShTreeEvents_OnKeyDownEvent(short aKeyCode, short aShift) {
            this.aKeyCode = aKeyCode;
            this.aShift = aShift;
        }
    }


    /// <summary>
    /// Holds only the node, with no cancel flag, unlike the before-expand and before-collapse
    /// classes.
    /// </summary>
    public class IPTxShTreeEvents_OnDeleteNodeEvent {
        public IPTxShTreeNode aNode;
        public IPTxShTreeEvents_OnDeleteNodeEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    public class IPTxShTreeEvents_OnAfterExpandEvent {
        public IPTxShTreeNode aNode;
        public IPTxShTreeEvents_OnAfterExpandEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    /// <summary>
    /// aCancel is not a constructor parameter, so every new instance starts with it false.
    /// </summary>
    public class IPTxShTreeEvents_OnBeforeExpandEvent {
        public IPTxShTreeNode aNode;
        public bool aCancel;
        public IPTxShTreeEvents_OnBeforeExpandEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    public class IPTxShTreeEvents_OnAfterCollapseEvent {
        public IPTxShTreeNode aNode;
        public IPTxShTreeEvents_OnAfterCollapseEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    /// <summary>
    /// Mirrors the before-expand class: the caller supplies the node, and aCancel defaults to
    /// false.
    /// </summary>
    public class IPTxShTreeEvents_OnBeforeCollapseEvent {
        public IPTxShTreeNode aNode;
        public bool aCancel;
        public IPTxShTreeEvents_OnBeforeCollapseEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }


    /// <summary>
    /// The constructor sets aNode and aNewString but not aCancel, which starts false; aNewString is
    /// public, so it can be replaced after construction.
    /// </summary>
    public class IPTxShTreeEvents_OnAfterLabelEditEvent {
        public IPTxShTreeNode aNode;
        public bool aCancel;
        public string aNewString;
        public IPTxShTreeEvents_OnAfterLabelEditEvent(IPTxShTreeNode aNode, string aNewString) {
            this.aNode = aNode;
            this.aNewString = aNewString;
        }
    }


    /// <summary>
    /// Only aNode is set; aCancel stays false unless a holder of the instance changes it.
    /// </summary>
    public class IPTxShTreeEvents_OnBeforeLabelEditEvent {
        public IPTxShTreeNode aNode;
        public bool aCancel;
        public IPTxShTreeEvents_OnBeforeLabelEditEvent(IPTxShTreeNode aNode) { this.aNode = aNode; }
    }
}
