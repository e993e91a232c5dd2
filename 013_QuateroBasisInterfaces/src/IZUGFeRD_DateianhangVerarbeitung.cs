/*
 * Declares ZUGFeRD attachment handling: whether transfer is possible, per-file transfer status,
 * lookup of an attachment by filename, and toggling a list.
 */
using System.Collections;
using System.Collections.Generic;

namespace Quatero.Basis.Interfaces
{
    public interface IZUGFeRD_DateianhangVerarbeitung
    {
        bool ZUGFeRD_Uebertragung_Moeglich();
        bool ZUGFeRD_Uebtragung(string Dateiname);
        IZUGFeRD_Dateianhang ZUGFeRD_GetDateianhangObjekt(string Dateiname);
        void ToggleZUGFeRD_Uebtragung(IList Dateien);
    }
}
