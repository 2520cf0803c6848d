/*
 * Carries a key code and a shift value, both 16-bit shorts, copied unchanged by the constructor
 * into public fields that any holder can later overwrite.
 */
namespace welrelix.scpax
{
    public class IPTxShComboEvents_OnKeyDownEvent
    {
        #region "Variable Definitions"
            public short aKeyCode;
            public short aShift;
        #endregion

        #region "Constructors"
            public IPTxShComboEvents_OnKeyDownEvent(short aKeyCode, short aShift)
            {
                this.aKeyCode = aKeyCode;
                this.aShift = aShift;
            }
        #endregion
    }
}
