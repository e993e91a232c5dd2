/*
 * Common base of the Kapitel, Baugruppe, Bauelement, Unterteilung and Leistung classes, giving
 * each a number, a designation and an evrovanErzeugteTeilID.
 */
namespace quatero.RALDEREL.ImportInterface
{
    /// <summary>
    /// Grundklasse der RALDEREL-Element und Import-Export-kompatiblen Klassen 
    /// </summary>
    public class clsRALDERELElement
    {
        /// <summary>
        /// No constructor assigns this, so it is 0 until set from outside.
        /// </summary>
        protected int _evrovanErzeugteTeilID;
        protected int _Nr;
        protected string _Bezeichnung;

        /// <summary>
        /// Liefert die ID des Kapitelelementes
        /// </summary>
        public int evrovanErzeugteTeilID
        {
            get { return this._evrovanErzeugteTeilID; }
            set { this._evrovanErzeugteTeilID = value; }
        }

        public int Nr
        {
            get { return this._Nr; }
            set { this._Nr = value; }
        }

        public string Bezeichnung
        {
            get { return this._Bezeichnung; }
            set { this._Bezeichnung = value; }
        }

        /// <summary>
        /// The shown subclasses do not chain to this constructor; they assign Nr and Bezeichnung
        /// themselves.
        /// </summary>
        public clsRALDERELElement(int ID, string Bez)
        {
            this.Nr = ID;
            this.Bezeichnung = Bez;
        }

        /// <summary>
        /// Runs implicitly before each shown subclass constructor.
        /// </summary>
        public clsRALDERELElement()
        { }

    }
}
