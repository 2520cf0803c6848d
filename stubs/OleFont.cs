// Part of the stand-ins for the COM host: an OLE font (stdole.StdFont) as the controls and AxHost
// hand fonts over, made from a WinForms Font and turned back into one.
using System;
using System.Drawing;

namespace welrelix.scpax
{
    internal sealed class OleFont : stdole.StdFont
    {
        public OleFont(Font font)
        {
            Name = font.Name;
            Size = (decimal)font.SizeInPoints;
            Bold = font.Bold;
            Italic = font.Italic;
            Underline = font.Underline;
            Strikethrough = font.Strikeout;
        }

        public string Name { get; set; }
        public decimal Size { get; set; }
        public bool Bold { get; set; }
        public bool Italic { get; set; }
        public bool Underline { get; set; }
        public bool Strikethrough { get; set; }
        public short Weight { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public short Charset { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }

        // Nothing here changes a font behind its owner's back, so FontChanged is never raised.
        public event stdole.FontEvents_FontChangedEventHandler FontChanged { add { } remove { } }

        public static Font ToFont(stdole.Font font)
        {
            if (font == null) return null;
            FontStyle style = (font.Bold ? FontStyle.Bold : 0) | (font.Italic ? FontStyle.Italic : 0) | (font.Underline ? FontStyle.Underline : 0) | (font.Strikethrough ? FontStyle.Strikeout : 0);
            return new Font(font.Name, (float)font.Size, style);
        }
    }
}
