// Part of the stand-ins for the COM host: OLE_COLOR values as the controls and AxHost hand them
// over. Mono's ColorTranslator drops system colours, so they are coded here as OLE does it:
// 0x80000000 with the system colour's index.
using System;
using System.Drawing;

namespace welrelix.scpax
{
    internal static class OleColor
    {
        private static readonly KnownColor[] systemColors =
        {
            KnownColor.ScrollBar, KnownColor.Desktop, KnownColor.ActiveCaption, KnownColor.InactiveCaption,
            KnownColor.Menu, KnownColor.Window, KnownColor.WindowFrame, KnownColor.MenuText,
            KnownColor.WindowText, KnownColor.ActiveCaptionText, KnownColor.ActiveBorder, KnownColor.InactiveBorder,
            KnownColor.AppWorkspace, KnownColor.Highlight, KnownColor.HighlightText, KnownColor.Control,
            KnownColor.ControlDark, KnownColor.GrayText, KnownColor.ControlText, KnownColor.InactiveCaptionText,
            KnownColor.ControlLightLight, KnownColor.ControlDarkDark, KnownColor.ControlLight, KnownColor.InfoText,
            KnownColor.Info
        };

        public static Color ToColor(uint color)
        {
            if ((color & 0x80000000) != 0 && (color & 0xFFFF) < systemColors.Length)
                return Color.FromKnownColor(systemColors[color & 0xFFFF]);
            return ColorTranslator.FromOle((int)color);
        }

        public static uint FromColor(Color color)
        {
            int index = Array.IndexOf(systemColors, color.ToKnownColor());
            if (color.IsSystemColor && index >= 0)
                return 0x80000000 | (uint)index;
            return (uint)ColorTranslator.ToOle(color);
        }
    }
}
