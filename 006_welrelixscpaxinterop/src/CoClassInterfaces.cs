/*
 * Declares the .NET types through which code reaches a set of COM objects: nine coclass
 * interfaces, each joining a default interface with, for six of them, an event interface, plus six
 * event interfaces listing one .NET event per notification. Code holds a variable of a coclass
 * interface type, calls methods through its default-interface part and attaches handlers through
 * its event part. Creating one with new builds the class named in CoClass. Casting a COM object to
 * one of these types asks that object for the interface by the Guid given.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
    // The coclass interfaces: each is the default interface of its coclass together with that
    // coclass's events, and CoClass names the class that `new` creates.
    [ComImport, Guid("C8E24C40-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShTreeClass))]
    public interface DorraFenShTree : IPTxShTree, IPTxShTreeEvents_Event { }

    /// <summary>
    /// The Guid is the interface ID the runtime queries for when a COM object is cast to this type,
    /// so the object must answer to it or the cast throws InvalidCastException.
    /// </summary>
    [ComImport, Guid("C8E24C34-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShListClass))]
    public interface DorraFenShList : IPTxShList, IPTxShListEvents_Event { }

    /// <summary>
    /// As with DorraFenShList, one variable of this type reaches both the IPTxShCombo members and
    /// the combo's events, with no cast between them.
    /// </summary>
    [ComImport, Guid("C8E24C29-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShComboClass))]
    public interface DorraFenShCombo : IPTxShCombo, IPTxShComboEvents_Event { }

    /// <summary>
    /// Handlers attached through this type go through IPTxShFolderBrowseDlgEvents_Event, the second
    /// base interface, while calls go through IPTxShFolderBrowseDlg.
    /// </summary>
    [ComImport, Guid("C8E24C2E-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShFolderBrowseDlgClass))]
    public interface DorraFenShFolderBrowseDlg : IPTxShFolderBrowseDlg, IPTxShFolderBrowseDlgEvents_Event { }

    /// <summary>
    /// new builds DorraFenShOpenSaveDlgClass, which implements both base interfaces, so the object
    /// returned answers to calls and to event subscription alike.
    /// </summary>
    [ComImport, Guid("C8E24C38-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShOpenSaveDlgClass))]
    public interface DorraFenShOpenSaveDlg : IPTxShOpenSaveDlg, IPTxShOpenSaveDlgEvents_Event { }

    /// <summary>
    /// No event interface is joined here, so a DorraFenShUtils variable exposes only IPTxShUtils
    /// members and has nothing to subscribe to.
    /// </summary>
    [ComImport, Guid("C8E24C22-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShUtilsClass))]
    public interface DorraFenShUtils : IPTxShUtils { }

    /// <summary>
    /// Like DorraFenShUtils, this type joins no event interface and offers calls only.
    /// </summary>
    [ComImport, Guid("C8E24C30-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenShLinkClass))]
    public interface DorraFenShLink : IPTxShLink { }

    /// <summary>
    /// Group events are limited to the five click, double-click and mouse events that
    /// IPTxGroupEvents_Event declares.
    /// </summary>
    [ComImport, Guid("C8E24C24-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenGroupClass))]
    public interface DorraFenGroup : IPTxGroup, IPTxGroupEvents_Event { }

    /// <summary>
    /// With no event interface in the base list, no handlers can be attached through a
    /// DorraFenContextMenu reference.
    /// </summary>
    [ComImport, Guid("C8E24C44-E2CA-11D1-81A0-000021559381"), CoClass(typeof(DorraFenContextMenuClass))]
    public interface DorraFenContextMenu : IPTxContextMenu { }

    // The event interfaces: one .NET event per method of the matching dispinterface.
    [ComVisible(false), ComEventInterface(typeof(IPTxShTreeEvents), typeof(IPTxShTreeEvents_EventProvider))]
    public interface IPTxShTreeEvents_Event
    {
        /// <summary>
        /// Each event's delegate type fixes the handler signature; the runtime sends add and remove
        /// for these events to IPTxShTreeEvents_EventProvider, the provider that the
        /// ComEventInterface attribute names, instead of storing handlers in the object.
        /// </summary>
        event IPTxShTreeEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEdit;
        event IPTxShTreeEvents_OnAfterLabelEditEventHandler OnAfterLabelEdit;
        event IPTxShTreeEvents_OnBeforeCollapseEventHandler OnBeforeCollapse;
        event IPTxShTreeEvents_OnAfterCollapseEventHandler OnAfterCollapse;
        event IPTxShTreeEvents_OnBeforeExpandEventHandler OnBeforeExpand;
        event IPTxShTreeEvents_OnAfterExpandEventHandler OnAfterExpand;
        event IPTxShTreeEvents_OnDeleteNodeEventHandler OnDeleteNode;
        event IPTxShTreeEvents_OnKeyDownEventHandler OnKeyDown;
        event IPTxShTreeEvents_OnKeyUpEventHandler OnKeyUp;
        event IPTxShTreeEvents_OnKeyPressEventHandler OnKeyPress;
        event IPTxShTreeEvents_OnMouseDownEventHandler OnMouseDown;
        event IPTxShTreeEvents_OnMouseMoveEventHandler OnMouseMove;
        event IPTxShTreeEvents_OnMouseUpEventHandler OnMouseUp;
        event IPTxShTreeEvents_OnClickEventHandler OnClick;
        event IPTxShTreeEvents_OnDblClickEventHandler OnDblClick;
        /// <summary>
        /// Tree and list both declare OnBeforeAddItem and OnAfterAddItem, each with its own
        /// delegate type, so one handler method serves both only if its signature fits both
        /// delegates.
        /// </summary>
        event IPTxShTreeEvents_OnBeforeAddItemEventHandler OnBeforeAddItem;
        event IPTxShTreeEvents_OnAfterAddItemEventHandler OnAfterAddItem;
        event IPTxShTreeEvents_OnPopupHintEventHandler OnPopupHint;
        event IPTxShTreeEvents_OnBeforeSelChangeEventHandler OnBeforeSelChange;
        event IPTxShTreeEvents_OnAfterSelChangeEventHandler OnAfterSelChange;
        event IPTxShTreeEvents_OnBeforeFillEventHandler OnBeforeFill;
        event IPTxShTreeEvents_OnAfterFillEventHandler OnAfterFill;
        event IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopup;
        event IPTxShTreeEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelection;
        event IPTxShTreeEvents_OnNodeContextMenuEventHandler OnNodeContextMenu;
        event IPTxShTreeEvents_OnOleDragOverEventHandler OnOleDragOver;
        event IPTxShTreeEvents_OnOleDragDropEventHandler OnOleDragDrop;
        event IPTxShTreeEvents_OnOleStartDragEventHandler OnOleStartDrag;
        event IPTxShTreeEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedback;
        event IPTxShTreeEvents_OnOleCompleteDragEventHandler OnOleCompleteDrag;
        /// <summary>
        /// The tree has only OnAfterCheck, while the list interface declares both OnBeforeCheck and
        /// OnAfterCheck.
        /// </summary>
        event IPTxShTreeEvents_OnAfterCheckEventHandler OnAfterCheck;
    }

    /// <summary>
    /// The runtime sends add and remove for these events to IPTxShListEvents_EventProvider;
    /// DorraFenShListClass declares the same 32 events, so a class-typed variable can subscribe as
    /// well.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(IPTxShListEvents), typeof(IPTxShListEvents_EventProvider))]
    public interface IPTxShListEvents_Event
    {
        event IPTxShListEvents_OnBeforeAddItemEventHandler OnBeforeAddItem;
        event IPTxShListEvents_OnAfterAddItemEventHandler OnAfterAddItem;
        event IPTxShListEvents_OnClickEventHandler OnClick;
        event IPTxShListEvents_OnDblClickEventHandler OnDblClick;
        event IPTxShListEvents_OnKeyDownEventHandler OnKeyDown;
        event IPTxShListEvents_OnKeyUpEventHandler OnKeyUp;
        event IPTxShListEvents_OnKeyPressEventHandler OnKeyPress;
        event IPTxShListEvents_OnBeforeLabelEditEventHandler OnBeforeLabelEdit;
        event IPTxShListEvents_OnAfterLabelEditEventHandler OnAfterLabelEdit;
        event IPTxShListEvents_OnMouseDownEventHandler OnMouseDown;
        event IPTxShListEvents_OnMouseMoveEventHandler OnMouseMove;
        event IPTxShListEvents_OnMouseUpEventHandler OnMouseUp;
        event IPTxShListEvents_OnDeleteItemEventHandler OnDeleteItem;
        event IPTxShListEvents_OnPopupHintEventHandler OnPopupHint;
        /// <summary>
        /// OnFolderChanged appears on the list and the open/save dialog but not on the tree
        /// interface.
        /// </summary>
        event IPTxShListEvents_OnFolderChangedEventHandler OnFolderChanged;
        event IPTxShListEvents_OnBeforeSelectionChangeEventHandler OnBeforeSelectionChange;
        event IPTxShListEvents_OnAfterSelectionChangeEventHandler OnAfterSelectionChange;
        event IPTxShListEvents_OnBeforeStateChangeEventHandler OnBeforeStateChange;
        event IPTxShListEvents_OnAfterStateChangeEventHandler OnAfterStateChange;
        event IPTxShListEvents_OnBeforeOpenEventHandler OnBeforeOpen;
        event IPTxShListEvents_OnBeforeFillEventHandler OnBeforeFill;
        event IPTxShListEvents_OnAfterFillEventHandler OnAfterFill;
        event IPTxShListEvents_OnBeforeShellMenuPopupEventHandler OnBeforeShellMenuPopup;
        event IPTxShListEvents_OnAfterShellMenuSelectionEventHandler OnAfterShellMenuSelection;
        event IPTxShListEvents_OnItemContextMenuEventHandler OnItemContextMenu;
        event IPTxShListEvents_OnOleDragOverEventHandler OnOleDragOver;
        event IPTxShListEvents_OnOleDragDropEventHandler OnOleDragDrop;
        event IPTxShListEvents_OnOleStartDragEventHandler OnOleStartDrag;
        event IPTxShListEvents_OnOleGiveFeedbackEventHandler OnOleGiveFeedback;
        event IPTxShListEvents_OnOleCompleteDragEventHandler OnOleCompleteDrag;
        event IPTxShListEvents_OnBeforeCheckEventHandler OnBeforeCheck;
        event IPTxShListEvents_OnAfterCheckEventHandler OnAfterCheck;
    }

    /// <summary>
    /// Fourteen events, each with its own IPTxShComboEvents_ delegate type, so combo handlers are
    /// not interchangeable by type with the tree's or list's.
    /// </summary>
    [ComVisible(false)]
    public interface IPTxShComboEvents_Event
    {
        event IPTxShComboEvents_OnClickEventHandler OnClick;
        event IPTxShComboEvents_OnDblClickEventHandler OnDblClick;
        event IPTxShComboEvents_OnKeyDownEventHandler OnKeyDown;
        event IPTxShComboEvents_OnKeyUpEventHandler OnKeyUp;
        event IPTxShComboEvents_OnKeyPressEventHandler OnKeyPress;
        event IPTxShComboEvents_OnMouseDownEventHandler OnMouseDown;
        event IPTxShComboEvents_OnMouseMoveEventHandler OnMouseMove;
        event IPTxShComboEvents_OnMouseUpEventHandler OnMouseUp;
        event IPTxShComboEvents_OnAfterSelChangeEventHandler OnAfterSelChange;
        event IPTxShComboEvents_OnDeleteItemEventHandler OnDeleteItem;
        event IPTxShComboEvents_OnCloseUpEventHandler OnCloseUp;
        event IPTxShComboEvents_OnSelEndOkEventHandler OnSelEndOk;
        event IPTxShComboEvents_OnSelEndCancelEventHandler OnSelEndCancel;
        event IPTxShComboEvents_OnBeforeAddItemEventHandler OnBeforeAddItem;
    }

    /// <summary>
    /// Three events, whose add and remove the runtime routes through
    /// IPTxShFolderBrowseDlgEvents_EventProvider.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(IPTxShFolderBrowseDlgEvents), typeof(IPTxShFolderBrowseDlgEvents_EventProvider))]
    public interface IPTxShFolderBrowseDlgEvents_Event
    {
        event IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler OnFormShow;
        event IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler OnFormClose;
        event IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged;
    }

    /// <summary>
    /// OnFormShow and OnFormClose repeat the folder-browse dialog's names but use this interface's
    /// own delegate types, so handlers for the two dialogs differ by type.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(IPTxShOpenSaveDlgEvents), typeof(IPTxShOpenSaveDlgEvents_EventProvider))]
    public interface IPTxShOpenSaveDlgEvents_Event
    {
        event IPTxShOpenSaveDlgEvents_OnFormShowEventHandler OnFormShow;
        event IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler OnFormClose;
        event IPTxShOpenSaveDlgEvents_OnFolderChangedEventHandler OnFolderChanged;
        event IPTxShOpenSaveDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged;
        event IPTxShOpenSaveDlgEvents_OnTypeChangedEventHandler OnTypeChanged;
        /// <summary>
        /// OnHelp is the only event of that name among these interfaces.
        /// </summary>
        event IPTxShOpenSaveDlgEvents_OnHelpEventHandler OnHelp;
    }

    /// <summary>
    /// Routed through IPTxGroupEvents_EventProvider; unlike the tree and list sets there are no key
    /// events here, only click, double-click and three mouse events.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(IPTxGroupEvents), typeof(IPTxGroupEvents_EventProvider))]
    public interface IPTxGroupEvents_Event
    {
        event IPTxGroupEvents_OnClickEventHandler OnClick;
        event IPTxGroupEvents_OnDblClickEventHandler OnDblClick;
        event IPTxGroupEvents_OnMouseDownEventHandler OnMouseDown;
        event IPTxGroupEvents_OnMouseMoveEventHandler OnMouseMove;
        event IPTxGroupEvents_OnMouseUpEventHandler OnMouseUp;
    }
}
