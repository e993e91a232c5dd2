namespace Quatero.GOBD.Interfaces
{
    /// <summary>
    /// A table of records for the GoBD data export: its fields, keys, the table it hangs under,
    /// and a cursor over its records (the position collections of the order parts implement it).
    /// </summary>
    public interface IGOBDDatenquelle
    {
        string Name();
        string Beschreibung();
        clsGOBDExportField[] GOBD_ExportFields();
        string[] PrimaryKey();
        string[] ForeignKeys();
        string ParentName();
        IGOBDDatenquelle Parent { get; set; }
        bool MoveFirst();
        bool MoveNext();
        object CurrentRecord();
        IGOBDDatenquelle[] Children();
    }
}
