/*
 * A single service entry at the lowest level, with its wage minutes, cycle, execution text, an
 * absolute flag and a factor on the base minutes.
 */
using System;

namespace quatero.RALDEREL.ImportInterface
{
    public class clsRALDERELLeistung : clsRALDERELElement
    {
        protected string _Ausführung;
        protected int _Zyklus;
        protected Boolean _LohnminutenAbsolut;
        protected double _Lohnminuten;
        protected double _FaktorGrundLohnminuten;

        public string Ausführung
        {
            get { return this._Ausführung; }
            set { this._Ausführung = value; }
        }

        public int Zyklus
        {
            get { return this._Zyklus; }
            set { this._Zyklus = value; }
        }

        public Boolean LohnminutenAbsolut
        {
            get { return this._LohnminutenAbsolut; }
            set { this._LohnminutenAbsolut = value; }
        }

        public double Lohnminuten
        {
            get { return this._Lohnminuten; }
            set { this._Lohnminuten = value; }
        }

        public double FaktorGrundLohnminuten
        {
            get { return this._FaktorGrundLohnminuten; }
            set { this._FaktorGrundLohnminuten = value; }
        }

        /// <summary>
        /// Used by clsRALDERELBauelementUnterteilung.AddLeistung; it passes Zyklus 0 to the full
        /// constructor.
        /// </summary>
        public clsRALDERELLeistung(int LeistungID, string Bez, double LohnMinuten)
            : this(LeistungID, Bez, 0, LohnMinuten)
        { }

        /// <summary>
        /// Defaults are written first and then overwritten from the arguments. Whatever the caller
        /// passes, Ausführung ends up empty, LohnminutenAbsolut true and FaktorGrundLohnminuten 1.
        /// For example, (5, "X", 12.5) gives Nr 5, Zyklus 0 and Lohnminuten 12.5. Set other values
        /// through the properties afterwards.
        /// </summary>
        public clsRALDERELLeistung(int LeistungID, string Bez, int Zyklus, double LohnMinuten)
        {
            this.Ausführung = "";
            this.Zyklus = 0;
            this.LohnminutenAbsolut = true;
            this.Lohnminuten = 0;
            this.FaktorGrundLohnminuten = 1;

            this.Lohnminuten = LohnMinuten;
            this.Nr = LeistungID;
            this.Bezeichnung = Bez;
            this.Zyklus = Zyklus;
            this.Ausführung = "";
            this.Lohnminuten = LohnMinuten;
            this.LohnminutenAbsolut = true;
            this.FaktorGrundLohnminuten = 1;
        }
    }
}
