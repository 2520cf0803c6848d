/*
 * Holds one short key value, which the constructor copies unchanged into a public field with no
 * range check.
 */
namespace welrelix.scpax
{
    public class IPTxShComboEvents_OnKeyPressEvent
    {
        #region "Variable Definitions"
            public short aKeyAscii;
        #endregion

        #region "Constructors"
            public IPTxShComboEvents_OnKeyPressEvent(short aKeyAscii)
            {
                this.aKeyAscii = aKeyAscii;
            }
        #endregion
    }
}
