using System.Collections;
using System.Collections.Generic;

namespace Quatero.Basis.Interfaces
{
/// <summary>
/// Interface mit Methoden für die Dateianhang(schwerpunktbezogen) Verarbeitung
/// </summary>
    public interface IDateianhang_Verarbeitung
    {
        bool Datei_Uebertragung(string Dateiname);
        IDateianhang GetDateianhangObjekt(string Dateiname);
        /// <summary>
        /// Changes the transfer mark for the given files; the non-generic IList accepts any
        /// collection type.
        /// </summary>
        void Toggle_Uebertragung(IList Dateien);
        string Label { get; set; }
    }
}
