namespace Quatero.GOBD.Interfaces
{
    /// <summary>
    /// One exported column: the property read from the current record, the column name in the
    /// export (the property name when none is given), the decimals of a numeric column (-1: text),
    /// a description, and the field of the parent record that sums this column.
    /// </summary>
    public class clsGOBDExportField
    {
        public string Feldname { get; set; }
        public string ExportName { get; set; }
        public int Nachkommastellen { get; set; }
        public string Beschreibung { get; set; }
        public string Summenfeld { get; set; }

        public clsGOBDExportField(string Feldname, string ExportName = "", int Nachkommastellen = -1,
                                  string Beschreibung = "", string Summenfeld = "")
        {
            this.Feldname = Feldname;
            this.ExportName = string.IsNullOrEmpty(ExportName) ? Feldname : ExportName;
            this.Nachkommastellen = Nachkommastellen;
            this.Beschreibung = Beschreibung;
            this.Summenfeld = Summenfeld;
        }

        public clsGOBDExportField(string Feldname, string ExportName, string Summenfeld)
            : this(Feldname, ExportName, -1, "", Summenfeld)
        {
        }
    }
}
