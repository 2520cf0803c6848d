/*
 * Packs a button value, a shift value and a float x and y position into public fields; the
 * constructor copies each argument unchanged, with no validation or unit conversion.
 */
namespace welrelix.scpax
{
    public class IPTxShComboEvents_OnMouseMoveEvent
    {
        #region "Variable Definitions"
            public short aButton;
            public short aShift;
            public float ax;
            public float ay;
        #endregion

        #region "Constructors"
            public IPTxShComboEvents_OnMouseMoveEvent(short aButton, short aShift, float ax, float ay)
            {
                this.aButton = aButton;
                this.aShift = aShift;
                this.ax = ax;
                this.ay = ay;
            }
        #endregion
    }
}
