''' <summary>
''' A model that takes part in moving positions between an import/export source and target
''' (clsBaseImportExportSchnittstelle): the positions it compiles, its side and its logo.
''' </summary>
Public Interface IDropFile
    ReadOnly Property PosZusammenstellenInterface As IPosZusammenstellen
    Property IsZielModel As Boolean
    ReadOnly Property Image As System.Windows.Controls.Image
End Interface
