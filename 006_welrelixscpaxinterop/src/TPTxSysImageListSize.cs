/*
 * Enumerates two image list sizes, small and large icons.
 */
namespace welrelix.scpax.interop
{
    public enum TPTxSysImageListSize
    {
        /// <summary>
        /// No explicit values are given, so smallIcons is 0 and largeIcons is 1.
        /// </summary>
        smallIcons,
        largeIcons
    }
}
