/*
 * Declares fifteen delegate types with no logic. Each takes the raising object as sender and one
 * argument object of its own type. Code that raises or handles these events binds methods with the
 * matching signature to them.
 */
namespace welrelix.scpax {
    public delegate void IPTxShTreeEvents_OnBeforeShellMenuPopupEventHandler(object sender, IPTxShTreeEvents_OnBeforeShellMenuPopupEvent e);


    public delegate void IPTxShTreeEvents_OnDeleteNodeEventHandler(object sender, IPTxShTreeEvents_OnDeleteNodeEvent e);


    /// <summary>
    /// The three key delegates differ only in their argument type. One method can serve all three
    /// only if it takes a parameter type that every one of those argument types converts to.
    /// </summary>
    public delegate void IPTxShTreeEvents_OnKeyDownEventHandler(object sender, IPTxShTreeEvents_OnKeyDownEvent e);


    public delegate void IPTxShTreeEvents_OnKeyPressEventHandler(object sender, IPTxShTreeEvents_OnKeyPressEvent e);


    public delegate void IPTxShTreeEvents_OnKeyUpEventHandler(object sender, IPTxShTreeEvents_OnKeyUpEvent e);


    /// <summary>
    /// The same rule holds for the three mouse delegates.
    /// </summary>
    public delegate void IPTxShTreeEvents_OnMouseDownEventHandler(object sender, IPTxShTreeEvents_OnMouseDownEvent e);


    public delegate void IPTxShTreeEvents_OnMouseMoveEventHandler(object sender, IPTxShTreeEvents_OnMouseMoveEvent e);


    public delegate void IPTxShTreeEvents_OnMouseUpEventHandler(object sender, IPTxShTreeEvents_OnMouseUpEvent e);


    public delegate void IPTxShTreeEvents_OnNodeContextMenuEventHandler(object sender, IPTxShTreeEvents_OnNodeContextMenuEvent e);


    /// <summary>
    /// The four drag delegates each take a separate argument type, so a handler for one cannot be
    /// attached to another.
    /// </summary>
    public delegate void IPTxShTreeEvents_OnOleCompleteDragEventHandler(object sender, IPTxShTreeEvents_OnOleCompleteDragEvent e);


    public delegate void IPTxShTreeEvents_OnOleDragDropEventHandler(object sender, IPTxShTreeEvents_OnOleDragDropEvent e);


    public delegate void IPTxShTreeEvents_OnOleDragOverEventHandler(object sender, IPTxShTreeEvents_OnOleDragOverEvent e);


    public delegate void IPTxShTreeEvents_OnOleGiveFeedbackEventHandler(object sender, IPTxShTreeEvents_OnOleGiveFeedbackEvent e);


    public delegate void IPTxShTreeEvents_OnOleStartDragEventHandler(object sender, IPTxShTreeEvents_OnOleStartDragEvent e);


    public delegate void IPTxShTreeEvents_OnPopupHintEventHandler(object sender, IPTxShTreeEvents_OnPopupHintEvent e);



}
