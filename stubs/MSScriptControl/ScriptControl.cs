// Stand-in for the script control (MSScriptControl.ScriptControl) that 001_COMERCIAL calls: Eval
// evaluates the arithmetic expression the program builds from a formula, in VBScript's syntax:
// numbers with a decimal point, + - * / \ Mod ^, parentheses and VBScript's numeric functions.
// No script engine is here; statements and code are not run.
using System;
using System.Collections.Generic;
using System.Globalization;

namespace MSScriptControl
{
    public class ScriptControl
    {
        /// <summary>
        /// Ignored by this stub: the same arithmetic is parsed whatever this holds, and no script
        /// engine is chosen from it.
        /// </summary>
        public string Language { get; set; }

        /// <summary>
        /// Returns a boxed double for every accepted expression, where the real control returns the
        /// VBScript subtype of the result (an Integer for 2+3, for example). Failures come out as
        /// .NET exceptions such as DivideByZeroException, InvalidOperationException or
        /// MissingMemberException, not as the control's COMException.
        /// </summary>
        public object Eval(string Expression)
        {
            var lector = new Lector(Expression ?? "");
            object valor = lector.Expresion();
            lector.Fin();
            return valor;
        }

        private sealed class Lector
        {
            private readonly string texto;
            private int pos;

            public Lector(string texto)
            {
                this.texto = texto;
            }

            public void Fin()
            {
                Espacios();
                if (pos < texto.Length)
                    throw Error();
            }

            private Exception Error()
            {
                return new InvalidOperationException("Error de sintaxis en la expresión: " + texto);
            }

            private void Espacios()
            {
                while (pos < texto.Length && char.IsWhiteSpace(texto[pos]))
                    pos++;
            }

            private bool Toma(string simbolo)
            {
                Espacios();
                if (string.Compare(texto, pos, simbolo, 0, simbolo.Length, StringComparison.OrdinalIgnoreCase) != 0)
                    return false;
                // A word operator (Mod) must not be the start of a longer name.
                if (char.IsLetter(simbolo[0]) && pos + simbolo.Length < texto.Length && char.IsLetterOrDigit(texto[pos + simbolo.Length]))
                    return false;
                pos += simbolo.Length;
                return true;
            }

            // Precedence, lowest first: + -, Mod, \, * /, unary -, ^.
            public object Expresion()
            {
                double a = Numero(Modulo());
                while (true)
                {
                    if (Toma("+"))
                        a += Numero(Modulo());
                    else if (Toma("-"))
                        a -= Numero(Modulo());
                    else
                        return a;
                }
            }

            private object Modulo()
            {
                object a = DivisionEntera();
                while (Toma("Mod"))
                {
                    long d = Redondea(Numero(DivisionEntera()));
                    if (d == 0)
                        throw new DivideByZeroException();
                    a = (double)(Redondea(Numero(a)) % d);
                }
                return a;
            }

            private object DivisionEntera()
            {
                object a = Producto();
                while (Toma("\\"))
                {
                    long d = Redondea(Numero(Producto()));
                    if (d == 0)
                        throw new DivideByZeroException();
                    a = (double)(Redondea(Numero(a)) / d);
                }
                return a;
            }

            private object Producto()
            {
                object a = Signo();
                while (true)
                {
                    if (Toma("*"))
                        a = Numero(a) * Numero(Signo());
                    else if (Toma("/"))
                    {
                        double d = Numero(Signo());
                        if (d == 0)
                            throw new DivideByZeroException();
                        a = Numero(a) / d;
                    }
                    else
                        return a;
                }
            }

            private object Signo()
            {
                if (Toma("-"))
                    return -Numero(Signo());
                if (Toma("+"))
                    return Numero(Signo());
                return Potencia();
            }

            private object Potencia()
            {
                object a = Primario();
                while (Toma("^"))
                    a = Math.Pow(Numero(a), Numero(Primario()));
                return a;
            }

            private object Primario()
            {
                Espacios();
                if (Toma("("))
                {
                    object v = Expresion();
                    if (!Toma(")"))
                        throw Error();
                    return v;
                }
                int inicio = pos;
                while (pos < texto.Length && (char.IsDigit(texto[pos]) || texto[pos] == '.'))
                    pos++;
                if (pos < texto.Length && pos > inicio && (texto[pos] == 'E' || texto[pos] == 'e'))
                {
                    pos++;
                    if (pos < texto.Length && (texto[pos] == '+' || texto[pos] == '-'))
                        pos++;
                    while (pos < texto.Length && char.IsDigit(texto[pos]))
                        pos++;
                }
                if (pos > inicio)
                    return double.Parse(texto.Substring(inicio, pos - inicio), NumberStyles.Float, CultureInfo.InvariantCulture);
                while (pos < texto.Length && char.IsLetter(texto[pos]))
                    pos++;
                if (pos == inicio)
                    throw Error();
                return Funcion(texto.Substring(inicio, pos - inicio));
            }

            private object Funcion(string nombre)
            {
                var args = new List<double>();
                if (Toma("("))
                {
                    if (!Toma(")"))
                    {
                        do
                            args.Add(Numero(Expresion()));
                        while (Toma(","));
                        if (!Toma(")"))
                            throw Error();
                    }
                }
                double x = args.Count > 0 ? args[0] : 0;
                switch (nombre.ToLowerInvariant())
                {
                    case "abs": return Math.Abs(x);
                    case "int": return Math.Floor(x);
                    case "fix": return Math.Truncate(x);
                    // Sqr of a negative number gives NaN here, where VBScript raises an invalid
                    // procedure call error.
                    case "sqr": return Math.Sqrt(x);
                    case "sgn": return (double)Math.Sign(x);
                    case "exp": return Math.Exp(x);
                    // Log of zero or of a negative number gives an infinity or NaN here, where
                    // VBScript raises an invalid procedure call error.
                    case "log": return Math.Log(x);
                    case "sin": return Math.Sin(x);
                    case "cos": return Math.Cos(x);
                    case "tan": return Math.Tan(x);
                    case "atn": return Math.Atan(x);
                    case "round": return Math.Round(x, args.Count > 1 ? (int)args[1] : 0, MidpointRounding.ToEven);
                    default: throw new MissingMemberException("Variable o función no definida: " + nombre);
                }
            }

            private static double Numero(object v)
            {
                if (v is double d)
                    return d;
                string s = Convert.ToString(v, CultureInfo.InvariantCulture).Trim();
                if (s.Length == 0)
                    return 0;
                return double.Parse(s, NumberStyles.Float, CultureInfo.InvariantCulture);
            }

            // VBScript rounds to an integer, half to even, before \ and Mod.
            private static long Redondea(double v)
            {
                return (long)Math.Round(v, MidpointRounding.ToEven);
            }
        }
    }

    public class ScriptControlClass : ScriptControl
    {
    }
}
