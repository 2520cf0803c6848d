namespace welrelix.scpax.interop
{
    /// <summary>
    /// Relative positions in which to add or move nodes.
    /// </summary>
    public enum TPTxNodeAttachMode
    {
        /// <summary>
        /// Add to the end of the list, at the same level as the parent node.
        /// </summary>
        ptnaAdd = 0,
        /// <summary>
        /// Add at the start of the list, at the same level as the parent node.
        /// </summary>
        ptnaAddFirst = 1,
        /// <summary>
        /// Add immediately preceeding the parent node.
        /// </summary>
        ptnaInsert = 2,
        /// <summary>
        /// 	Add as a child at the end of the child nodes of the parent node.
        /// </summary>
        ptnaAddChild = 3,
        /// <summary>
        /// Add as a child at the beginning of the child nodes of the parent node.
        /// </summary>
        ptnaAddChildFirst = 4
    }
}
