/*
 * Wraps a single combo item reference in an object; the constructor stores the passed value as
 * given, with no null check, in a public writable field.
 */
namespace welrelix.scpax
{
    public class IPTxShComboEvents_OnDeleteItemEvent
    {
        #region "Variable Definitions"
            public welrelix.scpax.interop.IPTxShComboItem aItem;
        #endregion

        #region "Constructors"
            public IPTxShComboEvents_OnDeleteItemEvent(welrelix.scpax.interop.IPTxShComboItem aItem)
            {
                this.aItem = aItem;
            }
        #endregion
    }
}
