/*
 * A building-element tier of the chapter hierarchy: it holds a number and designation, and it
 * lazily creates its list of clsRALDERELBauelementUnterteilung children on the first add.
 */
using Microsoft.VisualBasic;

namespace quatero.RALDEREL.ImportInterface
{
    public class clsRALDERELBauelement : clsRALDERELElement
    {
        protected Collection _BauelementUnterteilungen;

        /// <summary>
        /// Returns the new subdivision so the caller can add Leistungen to it directly.
        /// </summary>
        public clsRALDERELBauelementUnterteilung AddBauelementUnterteilung(string Bez)
        {
            clsRALDERELBauelementUnterteilung neu = new clsRALDERELBauelementUnterteilung(Bez);

            // The collection stays null until the first add or an explicit set, so readers must
            // check for null.
            if (this.BauelementUnterteilungen == null)
                this.BauelementUnterteilungen = new Collection();
            this.BauelementUnterteilungen.Add(neu);

            return neu;
        }

        public Collection BauelementUnterteilungen
        {
            get { return this._BauelementUnterteilungen; }
            set { this._BauelementUnterteilungen = value; }
        }

        public clsRALDERELBauelement(int BauelementID, string Bez)
        {
            this.Nr = BauelementID;
            this.Bezeichnung = Bez;
        }
    }
}
