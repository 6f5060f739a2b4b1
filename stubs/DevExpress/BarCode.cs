// Stand-in for DevExpress.XtraEditors.BarCodeControl: draws its Text as the barcode its Symbology names (encoded with ZXing.Net).
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using ZXing;
using ZXing.Common;

namespace DevExpress.XtraEditors
{
    public class BarCodeControl : Control
    {
        object symbology;
        public BarCodeControl() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true); BackColor = Color.White; }
        // A generator of the printing library; its type name says which symbology to draw.
        public object Symbology { get => symbology; set { symbology = value; Invalidate(); } }
        /// <summary>
        /// Module, AutoModule, the alignments and BorderStyle are only stored: the code fills the
        /// padded client area and centres its text below it, unlike the library.
        /// </summary>
        public bool AutoModule { get; set; }
        public double Module { get; set; }
        public bool ShowText { get; set; } = true;
        public VertAlignment VerticalAlignment { get; set; }
        public VertAlignment VerticalTextAlignment { get; set; }
        public HorzAlignment HorizontalAlignment { get; set; }
        public HorzAlignment HorizontalTextAlignment { get; set; }
        public BorderStyles BorderStyle { get; set; }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnPaint(PaintEventArgs e) { base.OnPaint(e); Render(e.Graphics, ClientRectangle); }
        public new void DrawToBitmap(Bitmap bitmap, Rectangle bounds) { using (var g = Graphics.FromImage(bitmap)) Render(g, bounds); }

        /// <summary>
        /// Only type names starting with these prefixes pick a symbology; any other generator, or
        /// none, draws Code 128, unlike the library, which draws the generator's own symbology.
        /// </summary>
        BarcodeFormat Format()
        {
            var n = symbology?.GetType().Name ?? "";
            if (n.StartsWith("QR", StringComparison.OrdinalIgnoreCase)) return BarcodeFormat.QR_CODE;
            if (n.StartsWith("Code93")) return BarcodeFormat.CODE_93;
            if (n.StartsWith("Code39")) return BarcodeFormat.CODE_39;
            if (n.StartsWith("EAN13")) return BarcodeFormat.EAN_13;
            if (n.StartsWith("EAN8")) return BarcodeFormat.EAN_8;
            if (n.StartsWith("DataMatrix")) return BarcodeFormat.DATA_MATRIX;
            if (n.StartsWith("PDF417")) return BarcodeFormat.PDF_417;
            return BarcodeFormat.CODE_128;
        }

        BitMatrix Encode(string text, BarcodeFormat f, int w, int h)
        {
            var hints = new System.Collections.Generic.Dictionary<EncodeHintType, object> { { EncodeHintType.MARGIN, 0 } };
            if (f == BarcodeFormat.QR_CODE) hints[EncodeHintType.CHARACTER_SET] = "UTF-8";
            try { return new MultiFormatWriter().encode(text, f, w, h, hints); }
            catch (Exception ex) when (ex is ArgumentException || ex is WriterException || ex is System.FormatException)
            {
                return f == BarcodeFormat.QR_CODE ? null : Encode(text, f == BarcodeFormat.CODE_128 ? BarcodeFormat.QR_CODE : BarcodeFormat.CODE_128, w, h);
            }
        }

        void Render(Graphics g, Rectangle bounds)
        {
            using (var b = new SolidBrush(BackColor)) g.FillRectangle(b, bounds);
            var text = Text ?? "";
            if (text == "") return;
            var area = new Rectangle(bounds.X + Padding.Left, bounds.Y + Padding.Top, Math.Max(1, bounds.Width - Padding.Horizontal), Math.Max(1, bounds.Height - Padding.Vertical));
            var f = Format();
            bool twoD = f == BarcodeFormat.QR_CODE || f == BarcodeFormat.DATA_MATRIX;
            int textH = ShowText && !twoD ? Font.Height : 0;
            var codeArea = new Rectangle(area.X, area.Y, area.Width, Math.Max(1, area.Height - textH));
            if (twoD) { int s = Math.Min(codeArea.Width, codeArea.Height); codeArea = new Rectangle(codeArea.X + (codeArea.Width - s) / 2, codeArea.Y + (codeArea.Height - s) / 2, s, s); }
            var m = Encode(text, f, codeArea.Width, codeArea.Height);
            if (m != null)
            {
                float sx = (float)codeArea.Width / m.Width, sy = (float)codeArea.Height / m.Height;
                using (var fg = new SolidBrush(ForeColor))
                    for (int y = 0; y < (twoD ? m.Height : 1); y++)
                        for (int x = 0; x < m.Width; x++)
                            if (m[x, y]) g.FillRectangle(fg, codeArea.X + x * sx, codeArea.Y + y * sy, Math.Max(sx, 1), twoD ? Math.Max(sy, 1) : codeArea.Height);
            }
            if (textH > 0)
                using (var fg = new SolidBrush(ForeColor))
                using (var sf = new StringFormat { Alignment = StringAlignment.Center })
                    g.DrawString(text, Font, fg, new RectangleF(area.X, area.Bottom - textH, area.Width, textH), sf);
        }
    }
}
