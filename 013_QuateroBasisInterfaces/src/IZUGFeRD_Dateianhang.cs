/*
 * Describes a ZUGFeRD attachment: file names, MIME and type codes, issuer ID, transfer flag, and
 * whether its conditions are met, with messages. Implementers signal a change in that state
 * through the parameterless event raised by RaiseEvent_ZUGFeRDBegingungenErfuelltChanged.
 */
using System;

namespace Quatero.Basis.Interfaces
{
    public interface IZUGFeRD_Dateianhang
    {
        event ZUGFeRDBegingungenErfuelltChangedEventHandler ZUGFeRDBegingungenErfuelltChanged;

        /// <summary>
        /// Nested in the interface, so outside code names it as
        /// IZUGFeRD_Dateianhang.ZUGFeRDBegingungenErfuelltChangedEventHandler.
        /// </summary>
        public delegate void ZUGFeRDBegingungenErfuelltChangedEventHandler();

        bool Uebertragen { get; set; }
        bool ZUGFeRDBegingungenErfuellt { get; }
        string ZUGFeRD_Meldungen { get; }
        string MimeCode { get; set; }
        string Filename { get; set; }
        string FilenameOnly { get; set; }
        string Name { get; set; }
        string TypeCode { get; set; }
        string IssuerAssignedID { get; set; }
        bool MimeCode_Ok { get; }
        bool Modified { get; }
        bool FileExists { get; }
        string FilenameAllgemein();
        void ZUGFeRDDatenChanged();
        void RaiseEvent_ZUGFeRDBegingungenErfuelltChanged();
    }
}
