// Stand-in for the GDI+ helper library (COMERCIAL.GdiPlusLib) that 001_COMERCIAL's FormD calls:
// the bitmap header of a scanned picture, and imgGdrImg, which saves such a picture (a device
// independent bitmap of 24 or 32 bits) as a JPEG file.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Runtime.InteropServices;

namespace COMERCIAL.GdiPlusLib
{
    [StructLayout(LayoutKind.Sequential, Pack = 2)]
    public class BITMAPINFOHEADER
    {
        public int biSize;
        public int biWidth;
        public int biHeight;
        public short biPlanes;
        public short biBitCount;
        public int biCompression;
        public int biSizeImage;
        public int biXPelsPerMeter;
        public int biYPelsPerMeter;
        public int biClrUsed;
        public int biClrImportant;
    }

    public class Gdip
    {
        public static bool imgGdrImg(string picname, IntPtr bminfo, IntPtr pixdat)
        {
            var bmi = new BITMAPINFOHEADER();
            Marshal.PtrToStructure(bminfo, bmi);
            PixelFormat formato = bmi.biBitCount == 32 ? PixelFormat.Format32bppRgb : PixelFormat.Format24bppRgb;
            if (bmi.biBitCount != 24 && bmi.biBitCount != 32)
                throw new NotSupportedException("Imagen de " + bmi.biBitCount + " bits");
            int alto = Math.Abs(bmi.biHeight);
            int renglon = ((bmi.biWidth * bmi.biBitCount + 31) / 32) * 4;
            using (var dib = new Bitmap(bmi.biWidth, alto, renglon, formato, pixdat))
            using (var copia = new Bitmap(dib))
            {
                // A positive height means the rows are stored bottom up.
                if (bmi.biHeight > 0)
                    copia.RotateFlip(RotateFlipType.RotateNoneFlipY);
                copia.Save(picname, ImageFormat.Jpeg);
            }
            return true;
        }
    }
}
