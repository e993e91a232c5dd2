''' <summary>
''' Holds the output mode and template number for printing. The nested LagerProtokolle class keeps a
''' booking log per program instance, keyed by the current ProgID. Lager_BuchungsProtokoll_Init
''' clears that instance's rows. Lager_Buchungsprotokoll_Schreiben appends one row per booking
''' through LagerProtokoll_Satz. Bewegungsprotokoll_Drucken joins those rows with stock, warehouse
''' and article data and passes them to the print engine. Calls must therefore run in the order
''' Init, Schreiben, Drucken. Output mode and template come from an optional Drucken instance,
''' otherwise preview and template 1. CreateFormulartyp registers the report form once through
''' FormulareErstellen, using sample data.
''' </summary>
Public Class Drucken
  Public Enum FormularTyp
    ''' <summary>
    ''' The same number 5392 is passed as a literal when the form type is registered, so both values
    ''' must stay equal.
    ''' </summary>
    Lagerbuchungsprotokoll = 5392
  End Enum
  Public Property AusgabeArt As quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus
  Public Property Vorlage As Int32


  Public Class LagerProtokolle
    ''' <summary>
    ''' Stays Nothing unless a constructor receives a Drucken instance; printing then falls back to
    ''' preview with template 1.
    ''' </summary>
    Dim m_clsDrucken As Drucken = Nothing

    Public Property LagerNummer As Int32
    Public Property DP As quatero.Druckengine.clsBaseLLDatenProvider = Nothing

    ''' <summary>
    ''' Deletes only the rows of the current ProgID, so other program instances keep their logs and
    ''' the next printout holds only bookings written after this call.
    ''' </summary>
    Public Sub Lager_BuchungsProtokoll_Init()
      Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Lager_BuchungsProtokoll WHERE ProgID=" & "'" & Quatero.Artikel.Daten.SharedFunktionen.GetProgId & "'")
    End Sub

    ''' <summary>
    ''' An empty LagerNummer (per NumLeer) stops the method with a message before any database
    ''' access and returns False.
    ''' </summary>
    Public Function Lager_Buchungsprotokoll_Schreiben(ByVal ArtikelIdent As Long, ByVal BuchungsMenge As Double, Optional ByVal Beschreibung As String = "")
      Try
        If Basis.Datentypen.UtilInt.NumLeer(LagerNummer) Then
          Basis.Forms.EvrovanMsgBox.Show("Es wurde kein Lager angegeben - Protokoll nicht möglich", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation)
          Return False
        End If

        ' Both lookups filter LagerKopf by ArtikelIdent only, not by LagerNummer; a missing value
        ' becomes 0 through NZ.
        Dim MinBestand As Double = Basis.Datentypen.UtilDouble.NZ(Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.DLookUp("Min Bestand", "LagerKopf", "ArtikelIdent=" & ArtikelIdent))
        Dim LagerBestand As Double = Basis.Datentypen.UtilDouble.NZ(Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.DLookUp("LagerBestand", "LagerKopf", "ArtikelIdent=" & ArtikelIdent))

        Dim Protokoll As New LagerProtokoll_Satz
        Protokoll.Init()
        Protokoll.MinBestand = Basis.Datentypen.UtilDouble.NZ(MinBestand)
        Protokoll.ArtikelIdent = Basis.Datentypen.UtilInt.NZ(ArtikelIdent)
        Protokoll.Menge = Basis.Datentypen.UtilDouble.NZ(BuchungsMenge)
        Protokoll.LagerMenge = Basis.Datentypen.UtilDouble.NZ(LagerBestand)
        Protokoll.Beschreibung = Basis.Datentypen.UtilString.NZ(Beschreibung)
        Protokoll.Lager = LagerNummer
        Protokoll.ProgID = Quatero.Artikel.Daten.SharedFunktionen.GetProgId
        ' The record inserts only when both Lager and ArtikelIdent are non-empty; otherwise
        ' nothing is written.
        Protokoll.Schreiben()
        Return True
      Catch ex As System.Exception
        MsgBox(ex.ToString)
        Return True
      End Try

    End Function


    ''' <summary>
    ''' Builds the header data set: one table with a single row holding the list title and the
    ''' filter text, passed to the data provider beside the detail data.
    ''' </summary>
    Private Function CreateKopfDataSet_Listen(ByVal nListenBezeichnung As String, EingrenzungAnzeige As String) As DataSet

      Dim kopfds As New DataSet
      Dim kopfDT As New DataTable

      kopfDT.Columns.Add("Listenbezeichnung", GetType(String))
      kopfDT.Columns.Add("EingrenzungAnzeige", GetType(String))

      kopfDT.Rows.Add(New Object() {nListenBezeichnung, EingrenzungAnzeige})
      kopfds.Tables.Add(kopfDT)

      Return kopfds
    End Function


    Public Sub Bewegungsprotokoll_Drucken()
      Try

        ' The stored LagerMenge appears as AktBestand, and LagerMenge minus Menge as LAgerMenge.
        ' For example, stored 50 with Menge 10 gives AktBestand 50 and LAgerMenge 40. The inner
        ' joins drop log rows with no matching LagerKopf or Lager row; the left join keeps rows
        ' without an article.
        Dim Sql As String = "SELECT  Lager, Artikel.HKZ, Lager.Bezeichnung As LagerBez, Artikel.BestellNr, Menge as BuchMenge, LagerMenge-[Menge] as LAgerMenge ,[LagerMenge] as  AktBestand, MinBestand,  Lager_BuchungsProtokoll.ArtikelIdent, Text1, Text2, Text3" _
                          & " FROM (Lager_BuchungsProtokoll" _
                          & " INNER JOIN LagerKopf ON (Lager_BuchungsProtokoll.Lager = LagerKopf.Lagernummer) AND (Lager_BuchungsProtokoll.ArtikelIdent = LagerKopf.ArtikelIdent))" _
                          & " INNER JOIN Lager ON (Lager.Nummer = LagerKopf.Lagernummer)" _
                          & " LEFT JOIN Artikel ON (LagerKopf.HKZ = Artikel.HKZ) AND (LagerKopf.BestellNr = Artikel.BestellNr)" _
                          & " WHERE Lager_BuchungsProtokoll.ProgID='" & Quatero.Artikel.Daten.SharedFunktionen.GetProgId & "'"

        Dim dt As DataTable = Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData(Sql)


        ' An empty result prints nothing and shows no message.
        If dt.Rows.Count > 0 Then
          Dim ds As New DataSet
          Dim kopfds As DataSet = CreateKopfDataSet_Listen("Buchnungsprotokoll", "")
          ds.Tables.Add(dt)

          Dim AusgabeModus As quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus
          Dim FormVorlag As Int32 = 1
          ' Without a Drucken instance the local defaults are preview and template 1; otherwise
          ' its AusgabeArt and Vorlage are used.
          If m_clsDrucken Is Nothing Then
            AusgabeModus = Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau
            FormVorlag = 1
          Else
            AusgabeModus = m_clsDrucken.AusgabeArt
            FormVorlag = m_clsDrucken.Vorlage
          End If

          ' Wenn leer dann neue Prduktion erstellen.
          If Me.DP IsNot Nothing AndAlso DP.AktDatenEmpfänger.VorschauTreeViewNode IsNot Nothing Then
            DP.DruckMaster.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(Drucken.FormularTyp.Lagerbuchungsprotokoll, FormVorlag, kopfds, ds, "Lager Bewegungen"))
          Else
            Dim clsDruckEng As New quatero.Druckengine.clsDruckAllgemein(AusgabeModus, Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.AnwendungsPfad)
            clsDruckEng.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(Drucken.FormularTyp.Lagerbuchungsprotokoll, FormVorlag, kopfds, ds, "Lager Bewegungen"))
          End If
        End If
      Catch ex As Exception
        MsgBox(ex.ToString)
      End Try
    End Sub

    ''' <summary>
    ''' Takes the warehouse number from the global Hauptlager setting, with 1 passed to NZ as the
    ''' fallback.
    ''' </summary>
    Public Sub New()
      MyClass.LagerNummer = Basis.Datentypen.UtilInt.NZ(Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager, 1)
    End Sub

    Public Sub New(ByVal Lager As Int32)
      LagerNummer = Lager
    End Sub

    Public Sub New(ByVal Lager As Int32, clsDrucken As Drucken)
      m_clsDrucken = clsDrucken
      LagerNummer = Lager
    End Sub

    Public Sub New(clsDrucken As Drucken)
      m_clsDrucken = clsDrucken
      MyClass.LagerNummer = Basis.Datentypen.UtilInt.NZ(Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager, 1)
    End Sub
  End Class

  ''' <summary>
  ''' Registers the report form type with sample data whose columns match what the report reads.
  ''' </summary>
  Private Class CreateFormulartyp
    Public Function CreateFormulartyp_Lagerbewegungsprotokoll() As Boolean
      Dim SqlCmd As SqlClient.SqlCommand = Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.CreateSqlCommand

      ' Every column is a constant, so the query yields one identical sample row per LagerKopf
      ' row. Beyond the printed columns it adds EingrenzungAnzeige and LagerfachNr.
      SqlCmd.CommandText = "SELECT 'EingrenzungAnzeige' AS EingrenzungAnzeige, 1 as Lager, '0001' as HKZ, 'Hauptlager' as LagerBez,'BestellNr' as BestellNr, 1.00 as Buchmenge, 1.00 as LagerMenge, 1.00 as AktBestand, 1.00 as MinBestand, 'L1' AS LagerfachNr, 1234 as ArtikelIdent, 'Text1' as  Text1, 'Text2' as  Text2, 'Text3' as Text3  FROM LagerKopf"
      Dim dtDaten As DataTable = Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

      Dim data As New DataSet
      data.Tables.Add(dtDaten)

      ' The same command runs a second time to supply the separate test data set.
      Dim dtTest As DataTable = Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData(SqlCmd)

      Dim dataTest As New DataSet
      dataTest.Tables.Add(dtTest)

      Dim ClsCreate As New Druckengine.clsCreateFormulartyp
      ClsCreate.CreateFormularTyp(Basis.Datenbank.SqlConnect.GetSqlCon, 5392, 1, 2, "$Daten$Formular\Lager_Buchungsprotokoll.LST", "Lager.Buchungsprotokoll", "Lager Buchungsprotokoll", "1.Vorlage", data, dataTest)

      Return True
    End Function

  End Class

  ''' <summary>
  ''' Call once to register the booking log form before the first printout.
  ''' </summary>
  Public Sub FormulareErstellen()
    Dim ClsCreate As New CreateFormulartyp
    ClsCreate.CreateFormulartyp_Lagerbewegungsprotokoll()
  End Sub

  Public Sub New()
    MyClass.AusgabeArt = quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau
    MyClass.Vorlage = 1
  End Sub

  ''' <summary>
  ''' Defaults are set first, then overwritten by the argument.
  ''' </summary>
  Public Sub New(ByVal Ausgabe As quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus)
    MyClass.AusgabeArt = quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau
    MyClass.Vorlage = 1
    MyClass.AusgabeArt = Ausgabe
  End Sub

  ''' <summary>
  ''' Both defaults are overwritten by the arguments.
  ''' </summary>
  Public Sub New(ByVal Ausgabe As quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus, ByVal FormVorlage As Int32)
    MyClass.AusgabeArt = quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau
    MyClass.Vorlage = 1
    MyClass.AusgabeArt = Ausgabe
    MyClass.Vorlage = FormVorlage
  End Sub

End Class
