// Stand-in for the panel control (coclass DorraFenGroup), which is part of the product's own COM
// DLL and can't be had here: a panel that draws its frame style and raises its click and mouse
// events.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    /// <summary>
    /// A Panel that keeps a frame style and paints it, and raises the panel's click and mouse
    /// events through delegate fields wired by the explicit event accessors. Click and double-click
    /// fire only for the left button. The mouse handlers turn WinForms arguments into OLE numbers
    /// through OleButton and OleShift, which the shell list reuses. Setting FrameStyle or resizing
    /// invalidates the panel so OnPaint redraws, and a style its switch does not name draws no
    /// frame.
    /// </summary>
    [Guid("C8E24C06-E2CA-11D1-81A0-000021559381")]
    public class DorraFenGroup : Panel, welrelix.scpax.interop.DorraFenGroup
    {
        private TPTxFrameStyle frameStyle;
        private IPTxGroupEvents_OnClickEventHandler click;
        private IPTxGroupEvents_OnDblClickEventHandler dblClick;
        private IPTxGroupEvents_OnMouseDownEventHandler mouseDown;
        private IPTxGroupEvents_OnMouseMoveEventHandler mouseMove;
        private IPTxGroupEvents_OnMouseUpEventHandler mouseUp;

        public DorraFenGroup()
        {
            // Its own colour, so that it never asks the host, whose colour comes from here.
            BackColor = SystemColors.Control;
        }

        public TPTxFrameStyle FrameStyle
        {
            get { return frameStyle; }
            set { frameStyle = value; Invalidate(); }
        }

        uint IPTxGroup.BackColor
        {
            get { return OleColor.FromColor(BackColor); }
            set { BackColor = OleColor.ToColor(value); }
        }

        public void AboutBox() { throw new NotSupportedException(); }

        event IPTxGroupEvents_OnClickEventHandler IPTxGroupEvents_Event.OnClick { add { click += value; } remove { click -= value; } }
        event IPTxGroupEvents_OnDblClickEventHandler IPTxGroupEvents_Event.OnDblClick { add { dblClick += value; } remove { dblClick -= value; } }
        event IPTxGroupEvents_OnMouseDownEventHandler IPTxGroupEvents_Event.OnMouseDown { add { mouseDown += value; } remove { mouseDown -= value; } }
        event IPTxGroupEvents_OnMouseMoveEventHandler IPTxGroupEvents_Event.OnMouseMove { add { mouseMove += value; } remove { mouseMove -= value; } }
        event IPTxGroupEvents_OnMouseUpEventHandler IPTxGroupEvents_Event.OnMouseUp { add { mouseUp += value; } remove { mouseUp -= value; } }

        /// <summary>The OLE button number: 1 left, 2 right, 4 middle.</summary>
        internal static short OleButton(MouseButtons button)
        {
            return (short)((button & MouseButtons.Left) != 0 ? 1 : (button & MouseButtons.Right) != 0 ? 2 : (button & MouseButtons.Middle) != 0 ? 4 : 0);
        }

        /// <summary>The OLE shift state: 1 Shift, 2 Ctrl, 4 Alt.</summary>
        internal static short OleShift()
        {
            Keys keys = Control.ModifierKeys;
            return (short)(((keys & Keys.Shift) != 0 ? 1 : 0) | ((keys & Keys.Control) != 0 ? 2 : 0) | ((keys & Keys.Alt) != 0 ? 4 : 0));
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Button == MouseButtons.Left) click?.Invoke();
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            if (e.Button == MouseButtons.Left) dblClick?.Invoke();
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            mouseDown?.Invoke(OleButton(e.Button), OleShift(), e.X, e.Y);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            mouseMove?.Invoke(OleButton(e.Button), OleShift(), e.X, e.Y);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            mouseUp?.Invoke(OleButton(e.Button), OleShift(), e.X, e.Y);
        }

        protected override void OnResize(EventArgs eventargs)
        {
            base.OnResize(eventargs);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Rectangle r = ClientRectangle;
            int midY = r.Top + r.Height / 2, midX = r.Left + r.Width / 2;
            switch (frameStyle)
            {
                case TPTxFrameStyle.ptfsGroup: ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Etched); break;
                case TPTxFrameStyle.ptfsLowered: ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Sunken); break;
                case TPTxFrameStyle.ptfsRaised: ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Raised); break;
                case TPTxFrameStyle.ptfsDint: ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.SunkenOuter); break;
                case TPTxFrameStyle.ptfsBump: ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Bump); break;
                case TPTxFrameStyle.ptfsSingle: ControlPaint.DrawBorder(e.Graphics, r, ForeColor, ButtonBorderStyle.Solid); break;
                case TPTxFrameStyle.ptfsHorzLine: e.Graphics.DrawLine(SystemPens.ControlDark, r.Left, midY, r.Right, midY); break;
                case TPTxFrameStyle.ptfsHorzEdge: ControlPaint.DrawBorder3D(e.Graphics, r.Left, midY, r.Width, 2, Border3DStyle.Etched, Border3DSide.Top); break;
                case TPTxFrameStyle.ptfsVertLine: e.Graphics.DrawLine(SystemPens.ControlDark, midX, r.Top, midX, r.Bottom); break;
                case TPTxFrameStyle.ptfsVertEdge: ControlPaint.DrawBorder3D(e.Graphics, midX, r.Top, 2, r.Height, Border3DStyle.Etched, Border3DSide.Left); break;
            }
        }
    }
}
