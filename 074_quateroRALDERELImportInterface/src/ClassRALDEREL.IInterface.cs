using System;
using Microsoft.VisualBasic;

namespace quatero.RALDEREL.ImportInterface
{
    /// <summary>
    /// IInterface - Basisklasse für den RALDEREL-Import
    /// </summary>
    public interface IInterface
    {
        /// <summary>
        /// Auslösen des RALDEREL-Imports
        /// </summary>
        /// <returns>Rückgabewert true=ok, sonst false</returns>
        bool StartImport();

        /// <summary>
        /// Liefert die fertig aufgebaute Kapitelstruktur an den RALDEREL-Import
        /// </summary>
        /// <param name="ColKapitel">Kollektion aus clsRALDERELKapitel</param>
        /// <returns>Rückgabewert true=ok, sonst false</returns>
        bool GetKapitelCollection(ref Collection ColKapitel);

        /// <summary>
        /// Übergibt die fertig aufgebaute Kapitelstruktur an den Export
        /// </summary>
        /// <param name="ColKapitel">Kollektion aus clsRALDERELKapitel</param>
        void SetKapitel(Collection ColKapitel);

        /// <summary>
        /// String, der als Menüpunkt verwendet wird
        /// </summary>
        /// <returns>Text für den Menüpunkt</returns>
        string MenuBezeichnung();
    }
}
