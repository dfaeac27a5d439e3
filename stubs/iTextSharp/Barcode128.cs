// Stand-in for the Barcode128 class of the PDF library iTextSharp (iTextSharp.text.pdf), which
// 001_COMERCIAL calls to draw labels. The served port of the library returns a SkiaSharp bitmap,
// which needs a native library that Mono does not load, where the program wants a
// System.Drawing image; so Code 128 (a public symbology) is drawn here: start code, data in code
// sets B and C, the modulo 103 check character and the stop pattern, one pixel per module.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace iTextSharp.text.pdf
{
    public abstract class Barcode
    {
        public const int CODE128 = 9;
        public const int CODE128_UCC = 10;

        public string Code { get; set; }

        public int CodeType { get; set; }

        public float BarHeight { get; set; }

        // Code 128 always carries its check character; this only keeps what the program sets.
        public bool GenerateChecksum { get; set; }

        public abstract Image CreateDrawingImage(Color foreground, Color background);
    }

    public class Barcode128 : Barcode
    {
        // Widths of bar, space, bar, space, bar, space for each symbol value; 106 is the stop.
        private static readonly string[] Patrones =
        {
            "212222", "222122", "222221", "121223", "121322", "131222", "122213", "122312", "132212", "221213",
            "221312", "231212", "112232", "122132", "122231", "113222", "123122", "123221", "223211", "221132",
            "221231", "213212", "223112", "312131", "311222", "321122", "321221", "312212", "322112", "322211",
            "212123", "212321", "232121", "111323", "131123", "131321", "112313", "132113", "132311", "211313",
            "231113", "231311", "112133", "112331", "132131", "113123", "113321", "133121", "313121", "211331",
            "231131", "213113", "213311", "213131", "311123", "311321", "331121", "312113", "312311", "332111",
            "314111", "221411", "431111", "111224", "111422", "121124", "121421", "141122", "141221", "112214",
            "112412", "122114", "122411", "142112", "142211", "241211", "221114", "413111", "241112", "134111",
            "111242", "121142", "121241", "114212", "124112", "124211", "411212", "421112", "421211", "212141",
            "214121", "412121", "111143", "111341", "131141", "114113", "114311", "411113", "411311", "113141",
            "114131", "311141", "411131", "211412", "211214", "211232", "2331112"
        };

        private const int CodigoA = 101, CodigoB = 100, CodigoC = 99, Fnc1 = 102;
        private const int InicioA = 103, InicioB = 104, InicioC = 105, Alto = 106;

        public Barcode128()
        {
            CodeType = CODE128;
            BarHeight = 50;
        }

        // The symbol values: start, data, check character and stop.
        private List<int> Valores()
        {
            string texto = Code ?? "";
            var valores = new List<int>();
            int conjunto = 0;
            if (CodeType == CODE128_UCC)
            {
                valores.Add(InicioC);
                valores.Add(Fnc1);
                conjunto = CodigoC;
            }
            int i = 0;
            while (i < texto.Length)
            {
                int digitos = 0;
                while (i + digitos < texto.Length && char.IsDigit(texto[i + digitos]))
                    digitos++;
                // Pairs of digits go in code set C when there are enough of them to pay for the shift.
                bool usaC = digitos >= 4 || (digitos >= 2 && digitos == texto.Length - i && (conjunto == CodigoC || valores.Count == 0));
                if (usaC && digitos >= 2)
                {
                    if (conjunto != CodigoC)
                    {
                        valores.Add(valores.Count == 0 ? InicioC : CodigoC);
                        conjunto = CodigoC;
                    }
                    for (int n = 0; n + 1 < digitos; n += 2)
                        valores.Add((texto[i + n] - '0') * 10 + (texto[i + n + 1] - '0'));
                    i += digitos - digitos % 2;
                    continue;
                }
                char c = texto[i];
                if (c > 127)
                    throw new ArgumentException("Code 128 no admite el carácter " + c);
                int deseado = c < 32 ? CodigoA : CodigoB;
                if (conjunto != deseado)
                {
                    valores.Add(valores.Count == 0 ? (deseado == CodigoA ? InicioA : InicioB) : deseado);
                    conjunto = deseado;
                }
                valores.Add(c < 32 ? c + 64 : c - 32);
                i++;
            }
            if (valores.Count == 0)
                valores.Add(InicioB);
            int suma = valores[0];
            for (int n = 1; n < valores.Count; n++)
                suma += valores[n] * n;
            valores.Add(suma % 103);
            valores.Add(Alto);
            return valores;
        }

        public override Image CreateDrawingImage(Color foreground, Color background)
        {
            var anchos = new List<int>();
            foreach (int v in Valores())
                foreach (char w in Patrones[v])
                    anchos.Add(w - '0');
            int ancho = 0;
            foreach (int w in anchos)
                ancho += w;
            int alto = Math.Max(1, (int)BarHeight);
            var imagen = new Bitmap(ancho, alto);
            using (Graphics g = Graphics.FromImage(imagen))
            using (var fondo = new SolidBrush(background))
            using (var barra = new SolidBrush(foreground))
            {
                g.FillRectangle(fondo, 0, 0, ancho, alto);
                int x = 0;
                for (int n = 0; n < anchos.Count; n++)
                {
                    if (n % 2 == 0)
                        g.FillRectangle(barra, x, 0, anchos[n], alto);
                    x += anchos[n];
                }
            }
            return imagen;
        }
    }
}
