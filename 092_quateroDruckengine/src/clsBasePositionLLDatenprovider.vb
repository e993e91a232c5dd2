' Supplies List & Label data for a single position row of a project order. DefineSelectFelder
' registers the position fields on top of the base fields, and GetFeldSelect yields the SELECT
' expression for each one. GetDataset turns those expressions into a query and runs it.
' SetPosition must be called before GetDataset, because the order key and running counter it
' stores are put straight into the SQL. Option Compare Text makes string comparisons in this file
' case-insensitive, including the field-name check in GetFeldSelect.
Option Compare Text

Public Class clsBasePositionLLDatenprovider : Inherits clsBaseDatenLLDatenprovider

    Private strAuftragNr As String
    Private intAuftragStatus As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus
    Private strSonstKey As String
    Private intLfdZaehler As Integer

    ''' <summary>
    ''' Set only by the constructor and passed unchanged to AB_GetPositionenSourceSQL on every
    ''' GetDataset call.
    ''' </summary>
    Private blnMehrereAngeboteMöglich As Boolean

    Public Sub SetPosition(ByVal AuftragNr As String, ByVal AuftragStatus As Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal LfdZaehler As Integer)
        strAuftragNr = AuftragNr
        intAuftragStatus = AuftragStatus
        strSonstKey = SonstKey
        intLfdZaehler = LfdZaehler
    End Sub

    Friend Overrides Function GetDataset() As System.Data.DataSet
        Dim strSQL As String
        Dim Con As System.Data.SqlClient.SqlConnection

        ' A new connection is opened for each call and handed to OpenDataset together with the
        ' query.
        Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu

        ' The running counter is appended as raw SQL text, so a counter of 5 adds "AND
        ' LfdZaehler=5" and limits the result to that one position row. GetFelderSELECT supplies
        ' the column list built from the field definitions.
        strSQL = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AB_GetPositionenSourceSQL(strAuftragNr, intAuftragStatus, strSonstKey, GetFelderSELECT, "AND LfdZaehler=" & intLfdZaehler, "", "", blnMehrereAngeboteMöglich)

        Return Quatero.Basis.Datenbank.SqlConnect.OpenDataset(Con, strSQL)

    End Function

    Friend Overrides Function GetFeldSelect(ByVal Feld As clsFormulartypDesignVarsFields.clsVariableFeld) As String


        ' This field is computed in SQL rather than read as a column. The order's OZ mask is
        ' looked up first and passed with the OZ value to a database function, and a NULL OZ is
        ' sent as an empty string.
        If Feld.Name = "OZFormatiert" Then
            Dim strMaske As String

            ' Single quotes are doubled before the key goes into the criteria, so an order number
            ' A'1 is matched as 'A''1'.
            strMaske = Quatero.Basis.Datenbank.SqlConnect.DLookUp("OZMaske", "Auftrag", "AuftragNr='" & Replace(strAuftragNr, "'", "''") & "'").ToString
            Return "dbo.NETAuftrag_FormatiereOZ(ISNULL(OZ,''),'" & Replace(strMaske, "'", "''") & "')"
        Else
            Return MyBase.GetFeldSelect(Feld)
        End If

    End Function

    Friend Overrides Sub DefineSelectFelder()
        Dim intC As Integer

        ' The base fields are defined first, so the position fields follow them in the collection.
        MyBase.DefineSelectFelder()

        ' Each field gets a name, two text values and a List & Label type. The third value is
        ' written as an SQL literal ('' or 0).
        objPosFelder.DataFelder.Add("LfdNummer", "0", "0", combit.ListLabel25.LlFieldType.Numeric_Integer)
        objPosFelder.DataFelder.Add("Menge", "EV10", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("Einheit", "Stk", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("EP", "1221.12", "0", combit.ListLabel25.LlFieldType.Text)
        ' Adds EPANTEL1 through EPANTEL6.
        For intC = 1 To 6
            objPosFelder.DataFelder.Add("EPANTEL" & intC, "1", "''", combit.ListLabel25.LlFieldType.Text)
        Next
        ' Adds Kurz1 through Kurz9, with the second value "Kurztextzeile 1" through "Kurztextzeile
        ' 9".
        For intC = 1 To 9
            objPosFelder.DataFelder.Add("Kurz" & intC, "Kurztextzeile " & intC, "''", combit.ListLabel25.LlFieldType.Text)
        Next
        objPosFelder.DataFelder.Add("Langtext", "Langtext der Position", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("Lohnminuten", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("LohnminutenEigen", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("LohnminutenFremd", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("PreisProLohnminute", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("StundenAnzahl", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("StundenBetrag", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("ProzentZuAbschlag", "0", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("Zeilentyp", "0", "0", combit.ListLabel25.LlFieldType.Numeric_Integer)
        objPosFelder.DataFelder.Add("Multi", "1", "0", combit.ListLabel25.LlFieldType.Numeric)
        objPosFelder.DataFelder.Add("Kennung", "0", "0", combit.ListLabel25.LlFieldType.Numeric_Integer)
        objPosFelder.DataFelder.Add("KennungString", "", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("OZ", "", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("HKZ", "", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("BestellNummer", "", "''", combit.ListLabel25.LlFieldType.Text)
        ' Unlike the other fields, the third value here is empty. The SELECT expression comes from
        ' the OZFormatiert branch in GetFeldSelect instead.
        objPosFelder.DataFelder.Add("OZFormatiert", "", "", combit.ListLabel25.LlFieldType.Text)
    End Sub

    Public Sub New(ByVal MehrereAngeboteMöglich As Boolean)
        MyBase.New("Position")
        Me.blnMehrereAngeboteMöglich = MehrereAngeboteMöglich
    End Sub

End Class
