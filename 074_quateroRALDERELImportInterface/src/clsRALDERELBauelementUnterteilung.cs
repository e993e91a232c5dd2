using Microsoft.VisualBasic;

namespace quatero.RALDEREL.ImportInterface
{
    /// <summary>
    /// Lowest grouping tier, directly holding the clsRALDERELLeistung entries of a catalogue.
    /// </summary>
    public class clsRALDERELBauelementUnterteilung : clsRALDERELElement
    {
        protected Collection _Leistungen;

        /// <summary>
        /// Fügt eine Leistung der BE hinzu
        /// </summary>
        /// <param name="ID">ID der Leistung</param>
        /// <param name="Bez">Bezeichnung der Leistung</param>
        /// <param name="LohnMinuten">Grundlöhn in Minuten</param>
        public void AddLeistung(int ID, string Bez, double LohnMinuten)
        {
            // The short constructor is used, so the new service gets Zyklus 0 and absolute labour
            // minutes.
            clsRALDERELLeistung l = new clsRALDERELLeistung(ID, Bez, LohnMinuten);
            // Leistungen is created lazily and is null while no service has been added.
            if (this.Leistungen == null)
                this.Leistungen = new Collection();
            this.Leistungen.Add(l);
        }

        public Collection Leistungen
        {
            get { return this._Leistungen; }
            set { this._Leistungen = value; }
        }

        public clsRALDERELBauelementUnterteilung(string Bez)
        {
            this.Bezeichnung = Bez;
        }

    }
}
