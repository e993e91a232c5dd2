using Microsoft.VisualBasic;

namespace quatero.RALDEREL.ImportInterface
{
    /// <summary>
    /// Top level of the structure passed through IInterface; Nr and Bezeichnung are left at their
    /// defaults, 0 and null, unless set.
    /// </summary>
    public class clsRALDERELKapitel : clsRALDERELElement
    {
        protected Collection _Baugruppen;

        /// <summary>
        /// Fügt einem Kapitel eine Baugruppe hinzu
        /// </summary>
        /// <param name="BaugruppeID">Baugruppennr</param>
        /// <param name="BaugruppeBez">Bezeichnung der Baugruppe</param>
        /// <returns>Referenz auf neu erstellte Baugruppe</returns>
        public clsRALDERELBaugruppe AddBaugruppe(int BaugruppeID, string BaugruppeBez)
        {

            clsRALDERELBaugruppe neuebaugruppe = new clsRALDERELBaugruppe(BaugruppeID, BaugruppeBez);

            // Baugruppen is null until the first add, so a chapter with no assemblies hands out
            // null, not an empty collection.
            if (this.Baugruppen == null)
                this.Baugruppen = new Collection();

            // Collection keeps insertion order, so assemblies come out in the order they were
            // added.
            this.Baugruppen.Add(neuebaugruppe);
            return neuebaugruppe;
        }

        public Collection Baugruppen
        {
            get { return this._Baugruppen; }
            set { this._Baugruppen = value; }
        }


    }
}
