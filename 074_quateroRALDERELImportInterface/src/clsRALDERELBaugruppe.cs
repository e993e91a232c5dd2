/*
 * A building-group tier under a Kapitel that creates and collects clsRALDERELBauelement children,
 * allocating its collection on first use.
 */
using Microsoft.VisualBasic;

namespace quatero.RALDEREL.ImportInterface
{
    public class clsRALDERELBaugruppe : clsRALDERELElement
    {
        protected Collection _Bauelemente;

        /// <summary>
        /// Returns the new element so the caller can go on to add subdivisions to it.
        /// </summary>
        public clsRALDERELBauelement AddBauelement(int BauelementID, string Bez)
        {
            clsRALDERELBauelement neu = new clsRALDERELBauelement(BauelementID, Bez);

            if (this.Bauelemente == null)
                this.Bauelemente = new Collection();
            this.Bauelemente.Add(neu);

            return neu;
        }

        /// <summary>
        /// Null until the first AddBauelement; the setter replaces the whole list.
        /// </summary>
        public Collection Bauelemente
        {
            get { return this._Bauelemente; }
            set { this._Bauelemente = value; }
        }


        public clsRALDERELBaugruppe(int BaugruppeID, string BaugruppeBezeichnung)
        {
            this.Nr = BaugruppeID;
            this.Bezeichnung = BaugruppeBezeichnung;
        }

        /// <summary>
        /// Leaves Nr at 0 and Bezeichnung at null.
        /// </summary>
        public clsRALDERELBaugruppe()
        { 
        }

    }
}
