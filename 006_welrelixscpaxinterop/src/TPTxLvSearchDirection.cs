namespace welrelix.scpax.interop
{
    /// <summary>
    /// Direction arrow to determine which direction to move when getting next/previous items.
    /// </summary>
    public enum TPTxLvSearchDirection
    {
        /// <summary>
        /// Searches for an item to the left of the specified item.
        /// </summary>
        ptlvsdLeft = 0,
        /// <summary>
        /// Searches for an item to the right of the specified item.
        /// </summary>
        ptlvsdRight = 1,
        /// <summary>
        /// Searches for the item above the specified item.
        /// </summary>
        ptlvsdAbove = 2,
        /// <summary>
        /// Searches for the item below the specified item.
        /// </summary>
        ptlvsdBelow = 3,
        /// <summary>
        /// Searches for the next item in terms of index.
        /// </summary>
        ptlvsdAll = 4
    }
}
