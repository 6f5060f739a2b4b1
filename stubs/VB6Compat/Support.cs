// Stands in for Microsoft.VisualBasic.Compatibility.VB6.Support (twips/pixels and scale conversions, VB6 Format, list item text).
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public enum ScaleMode { User = 0, Twips = 1, Points = 2, Pixels = 3, Characters = 4, Inches = 5, Millimeters = 6, Centimeters = 7 }

    [StandardModule, HideModuleName]
    public static class Support
    {
        static readonly float dpiX, dpiY;
        static Support()
        {
            dpiX = dpiY = 96;
            try { using (var g = Graphics.FromImage(new Bitmap(1, 1))) { dpiX = g.DpiX; dpiY = g.DpiY; } } catch { }
        }
        static double TwipsPerPixelX => 1440.0 / dpiX;
        static double TwipsPerPixelY => 1440.0 / dpiY;

        public static double TwipsToPixelsX(double x) => x / TwipsPerPixelX;
        public static double TwipsToPixelsY(double y) => y / TwipsPerPixelY;
        public static double PixelsToTwipsX(double x) => x * TwipsPerPixelX;
        public static double PixelsToTwipsY(double y) => y * TwipsPerPixelY;

        // twips in one unit of the scale mode (VB6: a character is 120 twips wide, 240 twips high)
        static double Twips(ScaleMode m, bool y)
        {
            switch (m)
            {
                case ScaleMode.Twips: return 1;
                case ScaleMode.Points: return 20;
                case ScaleMode.Pixels: return y ? TwipsPerPixelY : TwipsPerPixelX;
                case ScaleMode.Characters: return y ? 240 : 120;
                case ScaleMode.Inches: return 1440;
                case ScaleMode.Millimeters: return 1440 / 25.4;
                case ScaleMode.Centimeters: return 1440 / 2.54;
                default: throw new ArgumentException("Unsupported scale mode " + m);
            }
        }
        public static double FromPixelsX(double x, ScaleMode toScale) => PixelsToTwipsX(x) / Twips(toScale, false);
        public static double FromPixelsY(double y, ScaleMode toScale) => PixelsToTwipsY(y) / Twips(toScale, true);
        public static double ToPixelsX(double x, ScaleMode fromScale) => TwipsToPixelsX(x * Twips(fromScale, false));
        public static double ToPixelsY(double y, ScaleMode fromScale) => TwipsToPixelsY(y * Twips(fromScale, true));

        // VB6 Format: a numeric string is formatted as the number it holds.
        public static string Format(object expression, string style = "")
        {
            // This stub takes only an expression and a style, whereas the library's Support.Format
            // also accepts first-day-of-week and first-week-of-year arguments.
            if (expression is string s && style != "" && Information.IsNumeric(s)) expression = Conversions.ToDouble(s);
            return Strings.Format(expression, style);
        }

        public static void SetItemString(ComboBox list, int index, string text) => list.Items[index] = text;
        public static void SetItemString(ListBox list, int index, string text) => list.Items[index] = text;
    }
}
