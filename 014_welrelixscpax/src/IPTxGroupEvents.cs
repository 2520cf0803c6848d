namespace welrelix.scpax
{
    /// <summary>
    /// Carries button, shift state and position for a panel mouse-down event.
    /// </summary>
    public class IPTxGroupEvents_OnMouseDownEvent
    {
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;

        public IPTxGroupEvents_OnMouseDownEvent(short aButton, short aShift, float ax, float ay)
        {
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }

    /// <summary>
    /// Carries button, shift state and position for a panel mouse-move event.
    /// </summary>
    public class IPTxGroupEvents_OnMouseMoveEvent
    {
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;

        public IPTxGroupEvents_OnMouseMoveEvent(short aButton, short aShift, float ax, float ay)
        {
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }

    /// <summary>
    /// Carries button, shift state and position for a panel mouse-up event.
    /// </summary>
    public class IPTxGroupEvents_OnMouseUpEvent
    {
        public short aButton;
        public short aShift;
        public float ax;
        public float ay;

        public IPTxGroupEvents_OnMouseUpEvent(short aButton, short aShift, float ax, float ay)
        {
            this.aButton = aButton;
            this.aShift = aShift;
            this.ax = ax;
            this.ay = ay;
        }
    }
}
