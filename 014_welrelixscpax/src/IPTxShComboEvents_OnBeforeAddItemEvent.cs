/*
 * Bundles a combo item reference and a bool flag into one object; the constructor stores both as
 * given, and the public fields stay writable after construction.
 */
namespace welrelix.scpax
{
    public class IPTxShComboEvents_OnBeforeAddItemEvent
    {
        #region "Variable Definitions"
            public welrelix.scpax.interop.IPTxShComboItem aItem;
            public bool aAllowAdd;
        #endregion

        #region "Constructors"
            public IPTxShComboEvents_OnBeforeAddItemEvent(welrelix.scpax.interop.IPTxShComboItem aItem, bool aAllowAdd)
            {
                this.aItem = aItem;
                this.aAllowAdd = aAllowAdd;
            }
        #endregion
    }
}
