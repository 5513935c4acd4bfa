// Stands in for AutoCAD: Autodesk.AutoCAD.Colors (index colours, true colours, transparency).
using System;

namespace Autodesk.AutoCAD.Colors
{
    public enum ColorMethod : byte { ByLayer = 192, ByBlock = 193, ByColor = 194, ByAci = 195, ByPen = 196, Foreground = 197, LayerOff = 198, LayerFrozen = 199, None = 200 }

    public enum TransparencyMethod { ByLayer = 0, ByBlock = 1, ByAlpha = 2, ErrorValue = 3 }

    public struct Transparency
    {
        public Transparency(byte alpha) { Alpha = alpha; TransparencyMethod = TransparencyMethod.ByAlpha; }
        public Transparency(TransparencyMethod m) { Alpha = 255; TransparencyMethod = m; }
        internal Transparency(TransparencyMethod m, byte alpha) { Alpha = alpha; TransparencyMethod = m; }
        public byte Alpha { get; }
        public TransparencyMethod TransparencyMethod { get; }
        public bool IsByAlpha => TransparencyMethod == TransparencyMethod.ByAlpha;
        public bool IsByLayer => TransparencyMethod == TransparencyMethod.ByLayer;
        public bool IsByBlock => TransparencyMethod == TransparencyMethod.ByBlock;
        public bool IsClear => IsByAlpha && Alpha == 0;
        public bool IsSolid => IsByAlpha && Alpha == 255;
        public bool IsInvalid => TransparencyMethod == TransparencyMethod.ErrorValue;
        public static bool operator ==(Transparency a, Transparency b) => a.Alpha == b.Alpha && a.TransparencyMethod == b.TransparencyMethod;
        public static bool operator !=(Transparency a, Transparency b) => !(a == b);
        public override bool Equals(object o) => o is Transparency t && t == this;
        public override int GetHashCode() => Alpha ^ ((int)TransparencyMethod << 8);
        public override string ToString() => IsByAlpha ? ((int)Math.Round((255 - Alpha) * 100.0 / 255)).ToString() : TransparencyMethod.ToString();
    }

    public sealed class Color
    {
        internal Color(ColorMethod m, short index, byte r, byte g, byte b) { ColorMethod = m; aci = index; Red = r; Green = g; Blue = b; }
        readonly short aci;
        public ColorMethod ColorMethod { get; }
        public byte Red { get; }
        public byte Green { get; }
        public byte Blue { get; }
        public string ColorName { get; private set; } = "";
        public string BookName { get; private set; } = "";

        public static Color FromColorIndex(ColorMethod method, short index)
        {
            if (method == ColorMethod.ByLayer || index == 256) return new Color(ColorMethod.ByLayer, 256, 0, 0, 0);
            if (method == ColorMethod.ByBlock || index == 0) return new Color(ColorMethod.ByBlock, 0, 0, 0, 0);
            if (method == ColorMethod.None) return new Color(ColorMethod.None, 257, 0, 0, 0);
            var c = EntityColor.LookUpRgbColor(index);
            return new Color(ColorMethod.ByAci, index, c.R, c.G, c.B);
        }
        public static Color FromRgb(byte r, byte g, byte b) => new Color(ColorMethod.ByColor, -1, r, g, b);
        public static Color FromColor(System.Drawing.Color c) => FromRgb(c.R, c.G, c.B);
        /// <summary>
        /// No colour book is read in this stub: the result is always RGB 0,0,0 and only carries the
        /// two names, unlike AutoCAD, which takes the RGB value of the named colour from its colour
        /// book.
        /// </summary>
        public static Color FromNames(string colorName, string bookName)
        {
            var c = FromRgb(0, 0, 0); c.ColorName = colorName ?? ""; c.BookName = bookName ?? ""; return c;
        }
        public static Color FromEntityColor(EntityColor e) => e.IsByAci || e.IsByLayer || e.IsByBlock ? FromColorIndex(e.ColorMethod, e.ColorIndex) : FromRgb(e.Red, e.Green, e.Blue);
        public short ColorIndex => ColorMethod == ColorMethod.ByColor ? EntityColor.LookUpAci(Red, Green, Blue) : aci;
        public bool IsByAci => ColorMethod == ColorMethod.ByAci;
        public bool IsByLayer => ColorMethod == ColorMethod.ByLayer;
        public bool IsByBlock => ColorMethod == ColorMethod.ByBlock;
        public bool IsByColor => ColorMethod == ColorMethod.ByColor;
        public bool IsNone => ColorMethod == ColorMethod.None;
        public bool IsForeground => aci == 7 && IsByAci;
        public bool HasColorName => ColorName.Length > 0;
        public bool HasBookName => BookName.Length > 0;
        public System.Drawing.Color ColorValue => System.Drawing.Color.FromArgb(Red, Green, Blue);
        public EntityColor EntityColor => IsByColor ? new EntityColor(Red, Green, Blue) : new EntityColor(ColorMethod, aci);
        public string ColorNameForDisplay
        {
            get
            {
                if (IsByLayer) return "ByLayer"; if (IsByBlock) return "ByBlock"; if (IsNone) return "None";
                if (IsByAci)
                {
                    switch (aci) { case 1: return "red"; case 2: return "yellow"; case 3: return "green"; case 4: return "cyan"; case 5: return "blue"; case 6: return "magenta"; case 7: return "white"; }
                    return aci.ToString();
                }
                return HasColorName ? ColorName : Red + "," + Green + "," + Blue;
            }
        }
        public string Description => ColorNameForDisplay;
        public override string ToString() => ColorNameForDisplay;
        public override bool Equals(object o) => o is Color c && c.ColorMethod == ColorMethod && c.aci == aci && c.Red == Red && c.Green == Green && c.Blue == Blue;
        public override int GetHashCode() => (int)ColorMethod ^ aci ^ (Red << 16) ^ (Green << 8) ^ Blue;
        public static bool operator ==(Color a, Color b) => ReferenceEquals(a, b) || (!(a is null) && a.Equals(b));
        public static bool operator !=(Color a, Color b) => !(a == b);
    }

    public struct EntityColor
    {
        public EntityColor(ColorMethod m, short index) { ColorMethod = m; ColorIndex = index; Red = Green = Blue = 0; }
        public EntityColor(byte r, byte g, byte b) { ColorMethod = ColorMethod.ByColor; ColorIndex = -1; Red = r; Green = g; Blue = b; }
        public EntityColor(int rgb) : this((byte)(rgb >> 16), (byte)(rgb >> 8), (byte)rgb) { }
        public ColorMethod ColorMethod { get; }
        public short ColorIndex { get; }
        public byte Red { get; }
        public byte Green { get; }
        public byte Blue { get; }
        public bool IsByAci => ColorMethod == ColorMethod.ByAci;
        public bool IsByLayer => ColorMethod == ColorMethod.ByLayer;
        public bool IsByBlock => ColorMethod == ColorMethod.ByBlock;
        public bool IsByColor => ColorMethod == ColorMethod.ByColor;
        public int TrueColor => (Red << 16) | (Green << 8) | Blue;

        /// <summary>RGB (0x00RRGGBB) of an index colour.</summary>
        public static int LookUpRgb(byte index) { var c = LookUpRgbColor(index); return (c.R << 16) | (c.G << 8) | c.B; }

        internal static System.Drawing.Color LookUpRgbColor(int i)
        {
            switch (i)
            {
                case 1: return System.Drawing.Color.FromArgb(255, 0, 0);
                case 2: return System.Drawing.Color.FromArgb(255, 255, 0);
                case 3: return System.Drawing.Color.FromArgb(0, 255, 0);
                case 4: return System.Drawing.Color.FromArgb(0, 255, 255);
                case 5: return System.Drawing.Color.FromArgb(0, 0, 255);
                case 6: return System.Drawing.Color.FromArgb(255, 0, 255);
                case 7: return System.Drawing.Color.FromArgb(255, 255, 255);
                case 8: return System.Drawing.Color.FromArgb(128, 128, 128);
                case 9: return System.Drawing.Color.FromArgb(192, 192, 192);
            }
            if (i >= 250 && i <= 255) { int g = new[] { 51, 91, 132, 173, 214, 255 }[i - 250]; return System.Drawing.Color.FromArgb(g, g, g); }
            if (i < 10 || i > 249) return System.Drawing.Color.Black;
            double hue = (i / 10 - 1) * 15.0, val = new[] { 1.0, 0.8, 0.6, 0.5, 0.3 }[(i % 10) / 2], sat = (i % 2 == 0) ? 1.0 : 0.5;
            return Hsv(hue, sat, val);
        }
        static System.Drawing.Color Hsv(double h, double s, double v)
        {
            double c = v * s, x = c * (1 - Math.Abs((h / 60) % 2 - 1)), m = v - c, r, g, b;
            if (h < 60) { r = c; g = x; b = 0; } else if (h < 120) { r = x; g = c; b = 0; } else if (h < 180) { r = 0; g = c; b = x; }
            else if (h < 240) { r = 0; g = x; b = c; } else if (h < 300) { r = x; g = 0; b = c; } else { r = c; g = 0; b = x; }
            return System.Drawing.Color.FromArgb((int)Math.Round((r + m) * 255), (int)Math.Round((g + m) * 255), (int)Math.Round((b + m) * 255));
        }
        /// <summary>Nearest index colour of an RGB colour.</summary>
        public static byte LookUpAci(byte r, byte g, byte b)
        {
            int best = 7, bestD = int.MaxValue;
            for (int i = 1; i <= 255; i++)
            {
                var c = LookUpRgbColor(i); int d = (c.R - r) * (c.R - r) + (c.G - g) * (c.G - g) + (c.B - b) * (c.B - b);
                if (d < bestD) { bestD = d; best = i; }
            }
            return (byte)best;
        }
    }
}
