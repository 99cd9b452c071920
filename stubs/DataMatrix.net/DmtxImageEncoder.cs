// Stand-in for the DataMatrix.net library (DmtxImageEncoder), which NuGet does not serve here.
// Only the members 008 calls (FrmTimbrado.ReciboPdf.vb); the symbol itself is encoded by the served
// ZXing.Net DataMatrix writer and drawn here with the module size, margin and colours asked for.
using System.Collections.Generic;
using System.Drawing;
using ZXing;
using ZXing.Datamatrix;
using ZXing.Datamatrix.Encoder;

namespace DataMatrix.net
{
    public enum DmtxScheme
    {
        DmtxSchemeAsciiGS1
    }

    public class DmtxImageEncoderOptions
    {
        public int ModuleSize { get; set; } = 5;
        public int MarginSize { get; set; } = 10;
        public Color ForeColor { get; set; } = Color.Black;
        public Color BackColor { get; set; } = Color.White;
        public DmtxScheme Scheme { get; set; }
    }

    public class DmtxImageEncoder
    {
        public Bitmap EncodeImage(string val, DmtxImageEncoderOptions options)
        {
            var hints = new Dictionary<EncodeHintType, object>
            {
                { EncodeHintType.DATA_MATRIX_DEFAULT_ENCODATION, Encodation.ASCII },
                { EncodeHintType.GS1_FORMAT, options.Scheme == DmtxScheme.DmtxSchemeAsciiGS1 },
                { EncodeHintType.DATA_MATRIX_SHAPE, SymbolShapeHint.FORCE_SQUARE },
                { EncodeHintType.MARGIN, 0 }
            };
            // Width and height 0 give one pixel per module.
            var matriz = new DataMatrixWriter().encode(val, BarcodeFormat.DATA_MATRIX, 0, 0, hints);
            int modulo = options.ModuleSize, margen = options.MarginSize;
            var imagen = new Bitmap(matriz.Width * modulo + 2 * margen, matriz.Height * modulo + 2 * margen);
            using (var g = Graphics.FromImage(imagen))
            using (var pincel = new SolidBrush(options.ForeColor))
            {
                g.Clear(options.BackColor);
                for (int y = 0; y < matriz.Height; y++)
                    for (int x = 0; x < matriz.Width; x++)
                        if (matriz[x, y])
                            g.FillRectangle(pincel, margen + x * modulo, margen + y * modulo, modulo, modulo);
            }
            return imagen;
        }
    }
}
