Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsRegieauftrag

    ''' <summary>
    ''' Counterpart of LoadKalkDetails: keeps the costing details as UTF-8 XML in the Wert of the
    ''' SonstDaten row with SonstKey "KalkDetails" for that status. SaveChangesSonstDaten writes it.
    ''' </summary>
    Public Sub SaveKalkDetails(Kalk As clsKalkulationDetails, FuerStatus As Integer)
        If Kalk Is Nothing Then Return
        Dim Serialisierer As New System.Xml.Serialization.XmlSerializer(GetType(clsKalkulationDetails))
        Using ms As New System.IO.MemoryStream, w As New System.IO.StreamWriter(ms, New System.Text.UTF8Encoding(False))
            Serialisierer.Serialize(w, Kalk)
            w.Flush()
            SetSonstDaten(FuerStatus, "KalkDetails", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.KalkDetails, System.Text.Encoding.UTF8.GetString(ms.ToArray))
        End Using
    End Sub

End Class
