using Quatero.Basis;

namespace Quatero.Docbox.Allgemein
{

    public class StrukturBase
    {

        //Enums Registerblätter
        public enum BereicheRegister
        {
            /// <summary>
            /// Numbered implicitly from 0 in this order; reordering changes every stored or passed
            /// value.
            /// </summary>
            Debitoren,
            Kreditoren,
            Schriftverkehr,
            Zeiterfassung
        }

        //Enums Debitoren
        public enum DebitorenRegister
        {
            /// <summary>
            /// Values line up one to one with DebitorDokumentenTyp, so a register index and a
            /// document type can be converted by casting; keep both enums in the same order.
            /// </summary>
            Angebote = 0,
            Arbeitsaufträge = 1,
            Auftragsbestätigungen = 2,
            Blankett = 3,
            Gutschriften = 4,
            Lieferscheine = 5,
            Mahnungen = 6,
            Materialbedarfslisten = 7,
            Rechnungen = 8,
            Bankeinzugslisten = 9
        }

        public enum DebitorDokumentenTyp
        {
            Angebot = 0,
            Arbeitsauftrag = 1,
            Auftragsbestätigung = 2,
            Blankett = 3,
            Gutschrift = 4,
            Lieferschein = 5,
            Mahnung = 6,
            Materialbedarfsliste = 7,
            Rechnung = 8,
            Bankeinzugsliste = 9
        }

        //Enums Kreditor
        public enum KreditorenRegister
        {
            /// <summary>
            /// No explicit values, so the order alone fixes the numbers, which must match
            /// KreditorDokumentenTyp's 0 to 5.
            /// </summary>
            Bestellungen,
            Gutschriften,
            Lieferscheine,
            Mahnungen,
            Rechnungen,
            Überweisungslisten
        }

        public enum KreditorDokumentenTyp
        {
            Bestellung = 0,
            Gutschrift = 1,
            Lieferschein = 2,
            Mahnung = 3,
            Rechnung = 4,
            Überweisungsliste = 5
        }

        //Enums Schriftverkehr
        public enum SchriftverkehrRegister
        {
            /// <summary>
            /// Implicit numbering 0 to 2 matches SchriftverkehrDokumentenTyp; inserting a member in
            /// only one of the two enums breaks the pairing.
            /// </summary>
            Briefe,
            EMails,
            Sonstiges
        }

        public enum SchriftverkehrDokumentenTyp
        {
            Brief = 0,
            EMail = 1,
            Sonstiges = 2
        }

        //Enums Zeiterfassung
        public enum ZeiterfassungRegister
        {
            Monatsabschlüsse
        }
        public enum ZeiterfassungDokumentenTyp
        {
            Monatsabschluss = 0
        }




    }
}
