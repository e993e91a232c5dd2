/*
 * Defines the Docbox folder structure: four areas, each with one enum of registers (folders) and
 * one of document types, plus functions that map a document type to its register. The mapping is a
 * plain integer cast. It therefore depends on each register enum holding the same values, in the
 * same order, as its document type enum.
 */
using Quatero.Basis;

namespace Quatero.Docbox.Allgemein
{

    public class StrukturBase
    {

        //Enums Registerblätter
        public enum BereicheRegister
        {
            /// <summary>
            /// These take implicit values in declaration order, from Debitoren 0 to Zeiterfassung
            /// 3.
            /// </summary>
            Debitoren,
            Kreditoren,
            Schriftverkehr,
            Zeiterfassung
        }

        //Enums Debitoren
        public enum DebitorenRegister
        {
            Angebote = 0,
            Arbeitsaufträge = 1,
            Auftragsbestätigungen = 2,
            Blankett = 3,
            Gutschriften = 4,
            Lieferscheine = 5,
            Mahnungen = 6,
            Materialbedarfslisten = 7,
            Rechnungen = 8,
            Bankeinzugslisten = 9,
            Ausgangsrechnungen = 10,
            /// <summary>
            /// Unbekannt here and unbekannt in DebitorDokumentenTyp differ only in case; the cast
            /// matches them by value 11, not by name.
            /// </summary>
            Unbekannt = 11,
            Baustellenaufträge = 12,
            Serviceaufträge = 13,
            Zahlungsbelege = 14,
            Sonstiges = 15
        }

        /// <summary>
        /// Each value must equal that of its plural in DebitorenRegister; for example, Rechnung = 8
        /// casts to Rechnungen = 8.
        /// </summary>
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
            Bankeinzugsliste = 9,
            Ausgangsrechnung = 10,
            unbekannt = 11,
            Baustellenauftrag = 12,
            Serviceauftrag = 13,
            Zahlungsbeleg = 14,
            Sonstiges = 15
        }

        //Enums Kreditor
        public enum KreditorenRegister
        {
            /// <summary>
            /// These take implicit values 0 to 8 in declaration order, so Bestellungen is 0 and
            /// Eingangsrechnungen is 6, matching KreditorDokumentenTyp. Inserting or moving a
            /// member here shifts every later value and changes what GetKreditorRegister returns.
            /// </summary>
            Bestellungen,
            Gutschriften,
            Lieferscheine,
            Mahnungen,
            Rechnungen,
            Überweisungslisten,
            Eingangsrechnungen,
            WeitereBestellformulare,
            Sonstiges
        }

        public enum KreditorDokumentenTyp
        {
            Bestellung = 0,
            Gutschrift = 1,
            Lieferschein = 2,
            Mahnung = 3,
            Rechnung = 4,
            Überweisungsliste = 5,
            Eingangsrechnung = 6,
            weitere_Bestellformulare = 7,
            Sonstiges = 8
        }

        //Enums Schriftverkehr
        public enum SchriftverkehrRegister
        {
            /// <summary>
            /// These take implicit values 0 to 5; for example, Zertifikat = 4 casts to Zertifikate,
            /// the fifth member.
            /// </summary>
            Briefe,
            EMails,
            Sonstiges,
            Briefverkehr,
            Zertifikate,
            SchriftverkehrAllgemein
        }

        public enum SchriftverkehrDokumentenTyp
        {
            Brief = 0,
            EMail = 1,
            Sonstiges = 2,
            Briefverkehr = 3,
            Zertifikat = 4,
            SchriftverkehrAllgemein = 5
        }

        //Enums Zeiterfassung
        public enum ZeiterfassungRegister
        {
            /// <summary>
            /// Monatsabschlüsse is 0 and Arbeitszeitkorrekturen is 1, matching
            /// ZeiterfassungDokumentenTyp.
            /// </summary>
            Monatsabschlüsse,
            Arbeitszeitkorrekturen
        }
        public enum ZeiterfassungDokumentenTyp
        {
            Monatsabschluss = 0,
            Arbeitszeitkorrekturen = 1
        }

        // Each document type's register (folder): the two enums run in step, so a cast converts.
        public static DebitorenRegister GetDebitorRegister(DebitorDokumentenTyp Typ)
        {
            return (DebitorenRegister)Typ;
        }

        /// <summary>
        /// An undefined input such as (KreditorDokumentenTyp)20 is not rejected: the cast yields a
        /// KreditorenRegister value of 20 that names no member.
        /// </summary>
        public static KreditorenRegister GetKreditorRegister(KreditorDokumentenTyp Typ)
        {
            return (KreditorenRegister)Typ;
        }

        public static SchriftverkehrRegister GetSchriftverkehrRegister(SchriftverkehrDokumentenTyp Typ)
        {
            return (SchriftverkehrRegister)Typ;
        }

        public static ZeiterfassungRegister GetZeiterfassungRegister(ZeiterfassungDokumentenTyp Typ)
        {
            return (ZeiterfassungRegister)Typ;
        }




    }
}
