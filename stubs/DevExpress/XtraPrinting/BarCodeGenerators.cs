// Used by 025_DrameZa (report bar code objects, FORMATO EAN13 / EAN8 / Code39): the generators of those
// symbologies in the DevExpress stand-in. Each gives the bar and space widths (in modules) of its text.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace DevExpress.XtraPrinting.BarCode
{
    /// <summary>EAN-13: 12 digits and the check digit (computed with CalcCheckSum, else the 13th given).</summary>
    public partial class EAN13Generator : BarCodeGeneratorBase
    {
        /// <summary>
        /// The EAN generators build a string of modules (1 is a bar) from the L codes, their
        /// complements R and the reversed complements G, picked by the first digit's parity row;
        /// Runs then turns that string into widths. Code 39 gives each element a width of 2 modules
        /// when narrow, or a wider rounded width.
        /// </summary>
        static readonly string[] L = { "0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011" };
        static readonly string[] Paridad = { "LLLLLL", "LLGLGG", "LLGGLG", "LLGGGL", "LGLLGG", "LGGLLG", "LGGGLL", "LGLGLG", "LGLGGL", "LGGLGL" };
        internal static string G(int d) => new string(R(d).Reverse().ToArray());
        internal static string R(int d) => new string(L[d].Select(c => c == '0' ? '1' : '0').ToArray());
        internal static string Izquierda(int d) => L[d];
        internal static int Control(string digitos)
        {
            int s = 0;
            for (int i = 0; i < digitos.Length; i++) s += (digitos[digitos.Length - 1 - i] - '0') * (i % 2 == 0 ? 3 : 1);
            return (10 - s % 10) % 10;
        }
        internal static string Digitos(string text, int n, bool calcular)
        {
            var d = new string((text ?? "").Where(char.IsDigit).ToArray());
            d = calcular || d.Length < n ? d.PadLeft(n - 1, '0').Substring(0, n - 1) : d.Substring(0, n);
            return d.Length == n ? d : d + Control(d);
        }
        internal override List<int> Pattern(string text)
        {
            string d = Digitos(text, 13, CalcCheckSum), p = Paridad[d[0] - '0'];
            var b = new StringBuilder("101");
            for (int i = 1; i <= 6; i++) b.Append(p[i - 1] == 'L' ? Izquierda(d[i] - '0') : G(d[i] - '0'));
            b.Append("01010");
            for (int i = 7; i <= 12; i++) b.Append(R(d[i] - '0'));
            b.Append("101");
            return Runs(b.ToString());
        }
        /// <summary>Widths of the runs of a module string that starts with a bar.</summary>
        internal static List<int> Runs(string bits)
        {
            var r = new List<int>();
            for (int i = 0; i < bits.Length;) { int j = i; while (j < bits.Length && bits[j] == bits[i]) j++; r.Add(j - i); i = j; }
            return r;
        }
    }

    /// <summary>EAN-8: 7 digits and the check digit.</summary>
    public partial class EAN8Generator : BarCodeGeneratorBase
    {
        internal override List<int> Pattern(string text)
        {
            string d = EAN13Generator.Digitos(text, 8, CalcCheckSum);
            var b = new StringBuilder("101");
            for (int i = 0; i < 4; i++) b.Append(EAN13Generator.Izquierda(d[i] - '0'));
            b.Append("01010");
            for (int i = 4; i < 8; i++) b.Append(EAN13Generator.R(d[i] - '0'));
            b.Append("101");
            return EAN13Generator.Runs(b.ToString());
        }
    }

    /// <summary>Code 39 between start/stop asterisks; wide elements are WideNarrowRatio times the narrow ones.</summary>
    public partial class Code39Generator : BarCodeGeneratorBase
    {
        const string Chars = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%*";
        // Nine elements each (bar, space, bar ...), 1 = wide.
        static readonly string[] Codes = {
            "000110100","100100001","001100001","101100000","000110001","100110000","001110000","000100101","100100100","001100100",
            "100001001","001001001","101001000","000011001","100011000","001011000","000001101","100001100","001001100","000011100",
            "100000011","001000011","101000010","000010011","100010010","001010010","000000111","100000110","001000110","000010110",
            "110000001","011000001","111000000","010010001","110010000","011010000","010000101","110000100","011000100","010101000",
            "010100010","010001010","000101010","010010100" };
        public float WideNarrowRatio { get; set; } = 3f;
        internal override List<int> Pattern(string text)
        {
            var t = (text ?? "").ToUpperInvariant().Where(c => c != '*' && Chars.IndexOf(c) >= 0).ToList();
            if (CalcCheckSum) t.Add(Chars[t.Sum(c => Chars.IndexOf(c)) % 43]);
            t.Insert(0, '*'); t.Add('*');
            // Narrow is 2 modules so that half ratios stay whole: a ratio of 2.5 gives a wide
            // width of 5 and 3 gives 6, while any ratio under 1.5 is raised to 1.5, giving 3.
            int narrow = 2, wide = Math.Max(3, (int)Math.Round(2 * Math.Max(1.5f, WideNarrowRatio)));
            var r = new List<int>();
            foreach (var c in t)
            {
                foreach (var e in Codes[Chars.IndexOf(c)]) r.Add(e == '1' ? wide : narrow);
                r.Add(narrow);
            }
            r.RemoveAt(r.Count - 1);
            return r;
        }
    }
}
