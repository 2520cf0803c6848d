namespace welrelix.scpax.interop
{
    /// <summary>
    /// Determines how items appear in the list.
    /// </summary>
    public enum TPTxViewStyle
    {
        /// <summary>
        /// Items display with large icons above the item text.
        /// </summary>
        ptvsIcon = 0,
        /// <summary>
        /// Items display with small icons to the left of the item text.
        /// </summary>
        ptvsSmallIcon = 1,
        /// <summary>
        /// Items display without icons and as many items are flowed as can fit into a column.
        /// </summary>
        ptvsList = 2,
        /// <summary>
        /// Items appear in a multi-column table in which columns can be resized (in explorer mode) or the number/size of column is fixed to the width of the column header.
        /// </summary>
        ptvsReport = 3,
        /// <summary>
        /// Items appear as large thumbnails with the item text immediately below.
        /// </summary>
        ptvsThumbnails = 4
    }
}
