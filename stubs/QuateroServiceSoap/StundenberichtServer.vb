' Stand-in for the vendor's time report mailbox (Stundenbericht.asmx) that 107's procedures read:
' the reports a test puts in (e-mail ID, the report's XML, status, PDF file), their XML or PDF by
' e-mail ID, and the status that Set_eMailStatus sets (an unknown ID answers 1 and a message).
Public Class StundenberichtServer

    Private ReadOnly Berichte As New Dictionary(Of String, String)
    ''' <summary>The status of each report, as set by the callers.</summary>
    Public ReadOnly Status As New Dictionary(Of String, Integer)

    Private ReadOnly PDFs As New Dictionary(Of String, KeyValuePair(Of String, Byte()))

    Public Sub New(Host As SoapHost)
        Host.Register("Stundenbericht.asmx", AddressOf Aufruf)
    End Sub

    Public Sub AddBericht(eMailID As String, Xml As String)
        SyncLock Berichte : Berichte(eMailID) = Xml : Status(eMailID) = 0 : End SyncLock
    End Sub

    Public Sub AddPDF(eMailID As String, Dateiname As String, Inhalt As Byte())
        SyncLock Berichte : PDFs(eMailID) = New KeyValuePair(Of String, Byte())(Dateiname, Inhalt) : End SyncLock
    End Sub

    Private Function Aufruf(op As XElement) As XElement
        Dim ns = op.Name.Namespace
        Dim id = op.Wert("eMailID")
        SyncLock Berichte
            Dim da = Berichte.ContainsKey(id)
            Select Case op.Name.LocalName
                Case "GetXML"
                    Return Antwort(op, {New XElement(ns + "Response", New XElement(ns + "Code", If(da, 0, 1)), New XElement(ns + "Meldung", If(da, "OK", "Unbekannte eMailID " & id))),
                        If(da, New XElement(ns + "xml", XElement.Parse(Berichte(id))), Nothing), New XElement(ns + "Dateiname", id & ".xml")})
                Case "GetPDFFile"
                    Dim pdf As KeyValuePair(Of String, Byte()) = Nothing
                    da = PDFs.TryGetValue(id, pdf)
                    Return Antwort(op, {New XElement(ns + "Response", New XElement(ns + "Code", If(da, 0, 1)), New XElement(ns + "Meldung", If(da, "OK", "Keine PDF zu eMailID " & id))),
                        New XElement(ns + "Dateiname", pdf.Key), New XElement(ns + "Groesse", If(da, pdf.Value.Length, 0)),
                        If(da, New XElement(ns + "buf", Convert.ToBase64String(pdf.Value)), Nothing)})
                Case "Set_eMailStatus"
                    If da Then Status(id) = CInt(op.Wert("NeuerStatus"))
                    Return Antwort(op, If(da, 0, 1), New XElement(ns + "FehlerMeldung", If(da, "", "Unbekannte eMailID " & id)))
            End Select
        End SyncLock
        Throw New NotSupportedException(op.Name.LocalName)
    End Function
End Class
