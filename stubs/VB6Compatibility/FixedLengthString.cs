// Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which
// Mono lacks: FixedLengthString, a string that always holds its given number of characters.
namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public class FixedLengthString
    {
        private readonly int largo;
        private string valor;

        public FixedLengthString(int MaxChars)
        {
            largo = MaxChars;
            valor = new string('\0', MaxChars);
        }

        // A shorter text is padded with spaces and a longer one cut, as VB6 did.
        public string Value
        {
            get { return valor; }
            set
            {
                string s = value ?? "";
                valor = s.Length >= largo ? s.Substring(0, largo) : s.PadRight(largo);
            }
        }

        public override string ToString()
        {
            return valor;
        }
    }
}
