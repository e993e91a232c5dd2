/*
 * Builds a shopping-cart XML document as one string from three DataTables: hdt gives the header,
 * supplier, customer and order data, dt gives one Position element per row, and the row count of
 * fdt decides how many closing root tags follow. Most text fields pass through GetXMLString. The
 * position loop queries the database through CFGBasis.Dlookup, with SqlText quoting the criteria
 * values and NZ turning null or empty results into empty strings. The IsKlarpris flag set in the
 * header loop changes how the position loop fills HaendlerUnterPositionsNr, so the header loop
 * must run first.
 */
using System;
using System.Collections.Generic;
using Quatero.CFG.Basis;
using System.Data;
namespace Quatero.CFGDLL.AB_Warenkorb
{
    /// <summary>
    /// Holds only static members and no state; each call to setData builds its result from the
    /// tables it is given.
    /// </summary>
    public class AB_Warenkorb
    {

        private static string GetXMLString(string src)
        {
            // The ampersand has to be replaced first; if it came later, the "&" inside each new
            // entity would be escaped again, so "<" would end up as "&amp;lt;". Quotes are not
            // escaped, so the result is fit only for element text, not for attribute values.
            return src
                .Replace("&", "&amp;")
                .Replace("<", "&lt;")
                .Replace(">", "&gt;")
                .Replace("ä", "&#228;")
                .Replace("Ä", "&#196;")
                .Replace("ö", "&#246;")
                .Replace("Ö", "&#214;")
                .Replace("ü", "&#252;")
                .Replace("Ü", "&#220;")
                .Replace("§", "&#167;")
                .Replace("ß", "&#223;");
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
        /// becomes O''Neil; null becomes an empty string.
        /// </summary>
        private static string SqlText(object val)
        {
            if (val == null) return "";
            return val.ToString().Replace("'", "''");
        }

        /// <summary>
        /// Lines inside the document end in a lone "\r". A "\n" follows each header block and each
        /// position except the last. The columns cast with (string) must hold strings, because a
        /// DBNull value makes that cast throw.
        /// </summary>
        public static string setData(DataTable hdt, DataTable dt, DataTable fdt, List<KeyValuePair<string,object>> collection)
        {            
            string pd = "";
            DataRow dr;
            // Declared outside the loop, so the value from the last header row applies to every
            // position; with no header rows it stays false.
            bool IsKlarpris = false;
            for (int i = 0; i < hdt.Rows.Count; i++) {
                dr = hdt.Rows[i];

                // A missing column or a value that is not a bool, such as DBNull, throws here and
                // falls back to false.
                try {
                    IsKlarpris=(bool)dr["IsKlarprisWarenkorb"];
                } catch (Exception) {
                    IsKlarpris = false;
                }

                // Each header row starts its own XML prolog and opening Warenkorb element, so
                // several header rows give several prologs in one string.
                pd += "<?xml version=\"1.0\" encoding=\"utf-8\"?>\r"
                +"<Warenkorb xmlns=\"http://www.quatero.example/Warenkorb/\">"+"\r"
                +"  <Version>1.00</Version>"+"\r"
                +"  <Datum>" + string.Format("{0:yyyy-MM-dd HH:mm:ss}", DateTime.Now) + "</Datum>"+"\r";
                pd += "  <Waehrung>EUR</Waehrung>"+"\r"
                +"  <evrovan>"+"\r"
                +"    <VorgangHerkunft>" + string.Format("{0:}", dr["Warenkorb.Herkunft"]) + "</VorgangHerkunft>"+"\r";
                pd += "    <VorgangNr>" + GetXMLString(string.Format("{0:}", dr["Warenkorb.VorgangNr"])) + "</VorgangNr>"+"\r";
                pd += "    <VorgangSonstKey>" + GetXMLString(string.Format("{0:}", dr["Warenkorb.SonstKey"])) + "</VorgangSonstKey>"+"\r";
                pd += "    <VorgangStatus>" + string.Format("{0:}", dr["Warenkorb.VorgangStatus"]) + "</VorgangStatus>"+"\r";
                pd += "  </evrovan>"+"\r"
                    +"  <Lieferant>"+"\r"
                    +"    <Name1>" + GetXMLString(string.Format("{0:}", dr["Händler.Name1"])) + "</Name1>"+"\r";
                pd += "    <Name2>" + GetXMLString(string.Format("{0:}", dr["Händler.Name2"])) + "</Name2>"+"\r";
                pd += "    <Strasse>" + GetXMLString(string.Format("{0:}", dr["Händler.Straße"])) + "</Strasse>"+"\r";
                pd += "    <PLZ>" + GetXMLString(string.Format("{0:}", dr["Händler.PLZ"])) + "</PLZ>"+"\r";
                pd += "    <Ort>" + GetXMLString(string.Format("{0:}", dr["Händler.Ort"])) + "</Ort>"+"\r";
                pd += "    <Land>" + GetXMLString(string.Format("{0:}", dr["Händler.Land"])) + "</Land>" + "\r"
                    + "  </Lieferant>" + "\r"
                    + "  <Kunde>" + "\r"
                    + "    <AdressNr>" + GetXMLString(string.Format("{0:}", dr["AdresseFirma.EigeneKundennummer"])) + "</AdressNr>"+"\r";
                pd += "    <Name1>" + GetXMLString(string.Format("{0:}", dr["AdresseFirma.Name1"])) + "</Name1>"+"\r";
                pd += "    <Strasse>" + GetXMLString(string.Format("{0:}", dr["AdresseFirma.Straße"])) + "</Strasse>"+"\r";
                pd += "    <PLZ>" + GetXMLString(string.Format("{0:}", dr["AdresseFirma.PLZ"])) + "</PLZ>"+"\r";
                pd += "    <Ort>" + GetXMLString(string.Format("{0:}", dr["AdresseFirma.Ort"])) + "</Ort>"+"\r";
                pd += "    <Land>DE</Land>" + "\r"
                    + "  </Kunde>" + "\r";
                
                // The delivery address is written only when it has an address number and the
                // shipping method is not "Abholung"; otherwise the element is left out.
                if ((string)dr["LieferAdresse.AdressNr"] != "" && (string)dr["Warenkorb.Versandart"] != "Abholung")
                {
                    pd += "  <LieferAdresse>" + "\r";
                    pd += "    <AdressNr>" + string.Format("{0:}", dr["LieferAdresse.AdressNr"]) + "</AdressNr>"+"\r";
                    pd += "    <Name1>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Name1"])) + "</Name1>"+"\r";
                    pd += "    <Name2>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Name2"])) + "</Name2>"+"\r";
                    pd += "    <Name3>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Name3"])) + "</Name3>"+"\r";
                    pd += "    <Name4>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Name4"])) + "</Name4>"+"\r";
                    pd += "    <Strasse>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Strasse"])) + "</Strasse>"+"\r";
                    pd += "    <PLZ>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.PLZ"])) + "</PLZ>"+"\r";
                    pd += "    <Ort>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Ort"])) + "</Ort>"+"\r";
                    pd += "    <Land>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Land"])) + "</Land>"+"\r";
                    pd += "    <ILN>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.ILN"])) + "</ILN>"+"\r";
                    pd += "    <Ansprechpartner>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Ansprechpartner"])) + "</Ansprechpartner>"+"\r";
                    pd += "    <Telefonnummer>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Telefonnummer"])) + "</Telefonnummer>"+"\r";
                    pd += "    <Fax>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.Fax"])) + "</Fax>"+"\r";
                    pd += "    <eMail>" + GetXMLString(string.Format("{0:}", dr["LieferAdresse.eMail"])) + "</eMail>"+"\r";
                    pd += "  </LieferAdresse>" + "\r";
                }
                if ((string)dr["Warenkorb.Angebotsnummer"] != "")
                {
                    pd += "  <Angebotsnummer>" + GetXMLString(string.Format("{0:}", dr["Warenkorb.Angebotsnummer"])) + "</Angebotsnummer>"+"\r";
                }
                if ((string)dr["Warenkorb.Kommission"] != "")
                {
                    pd += "  <Kommission>" + GetXMLString(string.Format("{0:}", dr["Warenkorb.Kommission"])) + "</Kommission>"+"\r";
                }
                // A date is written only if its year is not 1899 and its trimmed text is neither
                // "0" nor "00:00". The "-5" format has no effect on a string argument, so the
                // whole trimmed text is compared.
                if ((string)string.Format("{0:yyyy}", dr["Warenkorb.LieferDatum"]) != "1899" && dr["Warenkorb.LieferDatum"].ToString().Trim() != "0" && string.Format("{0:-5}", dr["Warenkorb.LieferDatum"].ToString().Trim()) != "00:00")
                {
                    // The column name differs from the test above only in case. DataTable's
                    // case-insensitive lookup resolves it to the same column, provided no second
                    // column differs only in case.
                    pd += "  <Lieferdatum>" + string.Format("{0:yyyy-MM-dd}", dr["Warenkorb.Lieferdatum"]) + "</Lieferdatum>"+"\r";
                }
                else
                {
                    // Without a usable date, week and year are written separately, each unless its
                    // text is "0". A DBNull value gives "" and so still writes an empty element.
                    if (dr["Warenkorb.Lieferwoche"].ToString().Trim()!="0")
                    {
                        pd += "  <Lieferwoche>" + string.Format("{0:}", dr["Warenkorb.Lieferwoche"]) + "</Lieferwoche>"+"\r";
                    }
                    if (dr["Warenkorb.Lieferjahr"].ToString().Trim() != "0")
                    {
                        pd += "  <Lieferjahr>" + string.Format("{0:}", dr["Warenkorb.Lieferjahr"]) + "</Lieferjahr>" + "\r";
                    }


                }
                if ((string)dr["Warenkorb.Versandart"] != "")
                {
                    pd += "  <Versandart>" + string.Format("{0:}", dr["Warenkorb.Versandart"]) + "</Versandart>"+"\r";
                }
                if ((string)dr["Warenkorb.Bestellnummer"] != "")
                {
                    // The cast above makes the value a string, and a string ignores the "-15"
                    // format, so the full text is written with no trimming or padding. The same
                    // holds for "-100" below.
                    pd += "  <Bestellnummer>" + GetXMLString(string.Format("{0:-15}", dr["Warenkorb.Bestellnummer"])) + "</Bestellnummer>"+"\r";
                }
                if ((string)dr["Warenkorb.Zusatztext"] != "")
                {
                    pd += "  <Zusatztext>" + GetXMLString(string.Format("{0:-100}", dr["Warenkorb.Zusatztext"])) + "</Zusatztext>"+"\r";
                }
                pd += "\n";
            }
            #region  Positionsdaten
            for (int i = 0; i < dt.Rows.Count; i++)
            {
                dr = dt.Rows[i];
                pd += "  <Position>\r"
                    + "    <PositionsKennzeichen>";
                if (Convert.ToDouble(dr["Alternativ"]) != 0)
                {
                    pd += "alternativ";
                }
                else if (Convert.ToDouble(dr["Eventual"]) != 0)
                {
                    pd += "bedarf";
                }
                else
                {
                    pd += "normal";
                }

                pd += "</PositionsKennzeichen>"+"\r";
                pd += "    <HandwerkerPositionsNr>" + string.Format("{0:}", dr["PosReferenznummer"]) + "</HandwerkerPositionsNr>"+"\r";
                if ((string)dr["UnterPosReferenznummer"] != "")
                {
                    pd += "    <HandwerkerUnterPositionsNr>" + string.Format("{0:}", dr["UnterPosReferenznummer"]) + "</HandwerkerUnterPositionsNr>"+"\r";
                }
                // The lookup matches incoming rows (Richtung 'E') on Herkunft, VorgangNr,
                // PosReferenznummer and on EmpfängerHKZ equal to this row's SendeAnHKZ. It runs
                // once for the test and again for the value, so both criteria strings have to be
                // changed together.
                if ((string)NZ(CFGBasis.Dlookup("HaendlerPositionsNr", "Warenkorb_Kopf INNER JOIN Warenkorb_Details ON Warenkorb_Kopf.WarenkorbID=Warenkorb_Details.WarenkorbID", "Warenkorb_Details.Richtung='E' AND Herkunft='" + SqlText(dr["Herkunft"]) + "' AND VorgangNr='" + SqlText(dr["VorgangNr"]) + "' AND EmpfängerHKZ='" + SqlText(dr["SendeAnHKZ"]) + "' AND PosReferenznummer='" + SqlText(dr["PosReferenznummer"]) + "'"), "") != "")
                {
                    pd += "    <HaendlerPositionsNr>" + string.Format("{0:}", NZ(CFGBasis.Dlookup("HaendlerPositionsNr", "Warenkorb_Kopf INNER JOIN Warenkorb_Details ON Warenkorb_Kopf.WarenkorbID=Warenkorb_Details.WarenkorbID", "Warenkorb_Details.Richtung='E' AND Herkunft='" + SqlText(dr["Herkunft"]) + "' AND VorgangNr='" + SqlText(dr["VorgangNr"]) + "' AND EmpfängerHKZ='" + SqlText(dr["SendeAnHKZ"]) + "' AND PosReferenznummer='" + SqlText(dr["PosReferenznummer"]) + "'"), "")) + "</HaendlerPositionsNr>"+"\r";
                }
                // For IsKlarpris carts, the row's own HKZ is written unescaped and the database
                // lookup is skipped.
                if (IsKlarpris)
                {
                    pd += "    <HaendlerUnterPositionsNr>" + dr["HKZ"] + "</HaendlerUnterPositionsNr>" + "\r";
                }
                else if ((string)NZ(CFGBasis.Dlookup("HaendlerUnterPositionsNr", "Warenkorb_Kopf INNER JOIN Warenkorb_Details ON Warenkorb_Kopf.WarenkorbID=Warenkorb_Details.WarenkorbID", "Warenkorb_Details.Richtung='E' AND Herkunft='" + SqlText(dr["Herkunft"]) + "' AND VorgangNr='" + SqlText(dr["VorgangNr"]) + "' AND EmpfängerHKZ='" + SqlText(dr["SendeAnHKZ"]) + "' AND PosReferenznummer='" + SqlText(dr["PosReferenznummer"]) + "' AND UnterPosReferenznummer='" + SqlText(dr["UnterPosReferenznummer"]) + "'"), "") != "")
                {
                    pd += "    <HaendlerUnterPositionsNr>" + string.Format("{0:}", NZ(CFGBasis.Dlookup("HaendlerUnterPositionsNr", "Warenkorb_Kopf INNER JOIN Warenkorb_Details ON Warenkorb_Kopf.WarenkorbID=Warenkorb_Details.WarenkorbID", "Warenkorb_Details.Richtung='E' AND Herkunft='" + SqlText(dr["Herkunft"]) + "' AND VorgangNr='" + SqlText(dr["VorgangNr"]) + "' AND EmpfängerHKZ='" + SqlText(dr["SendeAnHKZ"]) + "' AND PosReferenznummer='" + SqlText(dr["PosReferenznummer"]) + "' AND UnterPosReferenznummer='" + SqlText(dr["UnterPosReferenznummer"]) + "'"), "")) + "</HaendlerUnterPositionsNr>"+"\r";
                }
                pd += "    <ArtikelNr>" + GetXMLString(string.Format("{0:}", dr["BestellNummer"])) + "</ArtikelNr>"+"\r";
                // The unboxing cast requires the column to hold a double; a float, decimal or
                // DBNull throws.
                double menge = (double)dr["Menge"];
                // "G" formats with the current culture, so in German settings 2.5 prints as "2,5".
                // The replacement turns it back into "2.5", as XML expects.
                pd += "    <Menge>" + menge.ToString("G").Replace(",", ".") + "</Menge>"+"\r";
                pd += "    <MengenEinheit>" + string.Format("{0:}", dr["Einheit"]) + "</MengenEinheit>"+"\r";
                pd += "    <Kurztext>" + GetXMLString(string.Format("{0:}", dr["Kurztext"])) + "</Kurztext>"+"\r";
                pd += "  </Position>" + "\r";
                if (i < dt.Rows.Count - 1) pd += "\n";
            }
            #endregion
            #region Fußdaten
            // Only the row count of fdt is used. Each row adds a newline and one closing root tag,
            // so one footer row closes the document once.
            for (int i = 0; i < fdt.Rows.Count; i++)
            {
                dr = fdt.Rows[i];
                pd += "\n";

                pd += "</Warenkorb>" + "\r";
            }
            #endregion
            // Fields passed through GetXMLString already hold umlauts as numeric entities. This
            // pass therefore changes only unescaped text, such as Herkunft or Versandart, and
            // leaves uppercase umlauts as they are.
            pd = pd.Replace("ä", "ae")
                   .Replace("ö", "oe")
                   .Replace("ü", "ue")
                   .Replace("ß", "ss");
            return pd;
        }
        /// <summary>
        /// Maps null to ifNull, or to 0 if ifNull is not given. Maps any value whose text is empty,
        /// including DBNull, to ifNull, or to "" if it is not given. Any other value is returned
        /// unchanged. For example, NZ(null) gives 0, while NZ(DBNull.Value, "") gives "".
        /// </summary>
        private static object NZ(object val, object ifNull = null)
        {
            if (val == null) return ifNull == null ? 0 : ifNull;
            else if (val.ToString() == "") return ifNull == null ? "" : ifNull;
            else return val;
        }

    }

}
