/*
 * Reads Docbox switches from the Basis registry section as integers, passing 0 as the default and
 * treating any non-zero value as on. The Docbox buttons are visible only when Docbox_Aktiv is on
 * and blnArchivierung is off.
 */
using Quatero.Basis;
using Quatero.Basis.Registry;

namespace Quatero.Docbox.Allgemein
{
    public class DocboxConfigBase
    {


        public DocboxConfigBase() : base()
        {
        }

        public static bool DocboxButtonsSichtbar
        {
            get
            {
                return DocboxArchivierung && !ELOArchivierung;
            }
        }

        public static bool DocboxArchivierung
        {
            get
            {
                return RegistryInt.GetSetting(RegistrySection.Basis, "Docbox_Aktiv", 0) != 0;
            }
        }

        private static bool ELOArchivierung
        {
            get
            {
                return RegistryInt.GetSetting(RegistrySection.Basis, "blnArchivierung", 0) != 0;
            }
        }


    }
}
