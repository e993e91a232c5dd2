using System;
using System.IO;
using System.Linq;

namespace Quatero.CFG.Basis
{
    public static partial class CFGBasis
    {
        /// <summary>
        /// The description of a CFG export script: its leading comment lines (starting with //, '
        /// or ;), without the comment marks, one a line.
        /// </summary>
        public static string GetCFGBeschreibung(string datei)
        {
            return Kopfkommentar(datei, "//", "'", ";");
        }

        /// <summary>The description of a C# export script: its leading // comment lines.</summary>
        public static string GetCSBeschreibung(string datei)
        {
            return Kopfkommentar(datei, "//");
        }

        private static string Kopfkommentar(string datei, params string[] zeichen)
        {
            var zeilen = File.ReadLines(datei).Select(z => z.Trim()).SkipWhile(z => z.Length == 0)
                .TakeWhile(z => zeichen.Any(z.StartsWith))
                .Select(z => z.Substring(zeichen.First(z.StartsWith).Length).Trim());
            return string.Join("\r\n", zeilen);
        }
    }
}
