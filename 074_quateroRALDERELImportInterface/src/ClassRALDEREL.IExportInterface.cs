using System;

namespace quatero.RALDEREL.ImportInterface
{
    /// <summary>
    /// IExportInterface - Basisklasse für den RALDEREL-Export
    /// </summary>
    public interface IExportInterface
    {
        /// <summary>
        /// Auslösen des RALDEREL-Exports
        /// </summary>
        /// <returns>Rückgabewert true=ok, sonst false</returns>
        bool StartExport();

        /// <summary>
        /// String, der als Menüpunkt verwendet wird
        /// </summary>
        /// <returns>Text für den Menüpunkt</returns>
        string MenuBezeichnung();

        /// <summary>
        /// Import-AddIn, an das der Export die Kapitelstruktur übergibt (SetKapitel)
        /// </summary>
        IInterface objParentClass { get; set; }
    }
}
