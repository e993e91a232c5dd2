/*
 * Declares the same four ZUGFeRD attachment operations as IZUGFeRD_DateianhangVerarbeitung,
 * separately for positions, returning the same IZUGFeRD_Dateianhang type.
 */
using System.Collections.Generic;

namespace Quatero.Basis.Interfaces
{
    public interface IZUGFeRD_PositionDateianhangVerarbeitung
    {
        bool ZUGFeRD_Uebertragung_Moeglich();
        bool ZUGFeRD_Uebertragung(string Dateiname);
        IZUGFeRD_Dateianhang ZUGFeRD_GetDateianhangObjekt(string Dateiname);
        void ToggleZUGFeRD_Uebtragung(System.Collections.IList Dateien);
    }
}
