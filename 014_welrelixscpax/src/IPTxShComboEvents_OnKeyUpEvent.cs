/*
 * Same shape as the key-down holder: a key code and a shift value, both stored unchanged in public
 * short fields by the constructor.
 */
namespace welrelix.scpax
{
    public class IPTxShComboEvents_OnKeyUpEvent
    {
        #region "Variable Definitions"
            public short aKeyCode;
            public short aShift;
        #endregion

        #region "Constructors"
            public IPTxShComboEvents_OnKeyUpEvent(short aKeyCode, short aShift)
            {
                this.aKeyCode = aKeyCode;
                this.aShift = aShift;
            }
        #endregion
    }
}
