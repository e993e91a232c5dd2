using System.Collections.Generic;

namespace Quatero.Basis.Interfaces
{
    /// <summary>
    ///         Im Backgroundcontainer hinterlegte Liste der Dateianhangklassen, in denen IDateianhang_Verarbeitung  zu implementieren ist.
    ///         Über das Interface ist die Ergänzung fehlender Dateianhänge durch die Projektvorgänge möglich.
    /// </summary>
    public interface IListeDateianhang_Verarbeitung
    {
        /// <summary>
        /// Only a getter is exposed, so handlers are added to or removed from the returned list
        /// itself rather than replacing it.
        /// </summary>
        List<IDateianhang_Verarbeitung> ListeDateianhangVerarbeitung { get; }
    }
}
