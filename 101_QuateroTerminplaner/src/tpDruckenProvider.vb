' Sets up and fills the scheduler's report forms: a deployment list per resource, a running
' deployment list covering all resources, and appointment confirmations. Each Create method
' registers a form type with a one-row sample head and detail dataset, whose column aliases define
' the fields the form offers. The matching Drucken method delivers the same aliases from the print
' tables pm_EinsatzlisteDrucken or pm_BestaetigungDrucken, filtered by this computer's ID. Both
' deployment prints first copy each project's colour into the print rows. They then hand their
' datasets to a clsDruckAllgemein created in preview or print mode.
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports System.Drawing
Imports Quatero.Basis
Imports Quatero.Adressen.Allgemein
Imports quatero.RegieDaten
Imports Quatero.Elo
Imports Quatero.Basis.Registry
Imports Quatero.Terminplaner.Allgemein

Public Class tpDruckenProvider

#Region "Properties"
    ''' <summary>
    ''' Form type numbers passed both to the form registration and to each data provider. A Create
    ''' method and the Drucken method for the same form must use the same member.
    ''' </summary>
    Public Enum FormularTyp
        Einsatzliste = 6510
        EinsatzlisteLaufend = 6511
        Terminbestätigung = 6512
    End Enum

    Public Shared ReadOnly Property NetDrkeAktiv() As Boolean
        Get
            ' Each access reads the setting anew, with False passed as the default.
            Return VorgabeBool.GetVorgabewert("TpListen_NetDrke", False)
        End Get
    End Property

    Public Shared ReadOnly Property DruckTpBestätigungÜberWord() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("TpDruckBestätWordAktiv", False)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Registers all three form types in turn on one shared instance and returns True after the
    ''' three Create calls have run.
    ''' </summary>
    Public Shared Function CreateTerminplanerFormulartypen() As Boolean
        Dim Druck As New tpDruckenProvider

        Druck.CreateFormulartyp_Einsatzliste()
        Druck.CreateFormulartyp_EinsatzlisteLaufend()
        Druck.CreateFormulartyp_Terminbestätigung()
        Return True
    End Function

#Region "Einsatzliste"

    ''' <summary>
    ''' Registers the Einsatzliste form, whose head describes one resource and whose detail rows
    ''' describe that resource's appointments.
    ''' </summary>
    Public Function CreateFormulartyp_Einsatzliste() As Boolean
        Dim sqlcomhead As SqlCommand

        ' Vorlage Head
        sqlcomhead = tpConnect.SqlConnector.CreateSqlCommand
        ' The values are fixed literals, and TOP 1 FROM Adressen only supplies a single row. If
        ' Adressen were empty, the sample table would have columns but no row.
        sqlcomhead.CommandText = "SELECT TOP 1 '01.07.2009 - 08.07.2009' As Eingrenzung, 8 As RessourceId," & _
                                 " 'Mustermann, Max' As [Personal_Arbeitsmittel], 10 As AngestelltenNr FROM Adressen"

        Dim dt As DataTable = tpConnect.SqlConnector.GetData(sqlcomhead)
        Dim dsHead As New DataSet
        ' The registration takes DataSets, so each sample table is wrapped in its own.
        dsHead.Tables.Add(dt)

        ' Vorlage Detail
        sqlcomhead.CommandText = "SELECT TOP 1  1 As ProjektId, 11264 As LfdNr, 8 As RessourceId," & _
                                  " 'Mustermann, Max' As [Personal_Arbeitsmittel], 'OG Links, Wasserschaden' As Beschreibung," & _
                                  "  '29.06.2009' As Beginn, '08:00' As BeginnZeit, '29.06.2009' As Ende, '10:00' As EndeZeit," & _
                                  " 'A090001' As ProjektNr, 'V091901' As RegieVorgNr, 'Musterstadt fix' As Terminart," & _
                                  " 197 As TerminartRot, 214 As TerminartGelb, 255 As TerminartBlau, 500 As KdNr, " & _
                                  " 'MUSTER' As KdSuchName, 'Muster GmbH & Co.KG' As KdName1, 'Software' As KdName2," & _
                                  " 'Musterstraße 1' As KdStraße, '12345' As KdPLZ, 'Musterstadt' As KdOrt, " & _
                                  " '0000/000000' As KdTel, '0170/0000000' As KdHandy, 1 As KdFahrtzoneNr," & _
                                  " 'Musterstadt Nord' As KdFahrtzone, '- Fahrzeug, großer Sprinter' As ZuRessourcen," & _
                                  " 'Sachbearbeiter1' As Sachbearbeiter, " & _
                                  " 'A098373' As RegieAbANummer, 'W093334' As RegieWatNummer " & _
                                  " FROM [Adressen] "

        Dim dtDetail As DataTable = tpConnect.SqlConnector.GetData(sqlcomhead)
        Dim dsDetail As New DataSet
        dsDetail.Tables.Add(dtDetail)

        ' Formulartyp speichern
        Dim LLerstellen As New clsCreateFormulartyp
        ' Registers the layout file under the data path together with its name and both sample
        ' datasets. The connection here comes from SqlConnect, not tpConnect.
        LLerstellen.CreateFormularTyp(SqlConnect.GetSqlCon, _
                                       FormularTyp.Einsatzliste, _
                                       1, 2, "$Daten$Formular\TP_Einsatzliste.LST", _
                                       "Terminplaner.Einsatzliste", _
                                       "Terminplaner Einsatzliste", _
                                       "1.Vorlage / Quatero", _
                                       dsHead, dsDetail)
        Return True
    End Function

    ''' <summary>
    ''' Adds one Einsatzliste document per resource found in this computer's print rows. Eingrenzung
    ''' is shown only as text on each head. nVorlageNr is passed to every data provider along with
    ''' the form type.
    ''' </summary>
    Public Function Drucken_Einsatzliste(ByVal Eingrenzung As String, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Dim sqlcomHead As SqlCommand
        Dim dtHead, dtDetails As DataTable
        Dim dsHead, dsDetails As DataSet
        '-----------------
        Dim Druck As clsDruckAllgemein
        Dim RessourceId As String
        Dim RechnerId As String

        '--->
        RechnerId = Replace(tpConnect.SqlConnector.GetSqlComputerId, "'", "''")
        sqlcomHead = tpConnect.SqlConnector.CreateSqlCommand

        ' Must run before the detail query, so that TerminartRot, TerminartGelb and TerminartBlau
        ' already hold the project colours when they are read.
        EinsatzlisteRGBEintragen()

        ' Kopfdaten
        sqlcomHead.CommandText = "SELECT DISTINCT e.RessourceId, o.SortID " & _
                                 " FROM pm_EinsatzlisteDrucken As e " & _
                                 " INNER JOIN pm_Objekte As o ON o.RessourceId=e.RessourceId " & _
                                 " WHERE e.RechnerId='" & RechnerId & "' ORDER BY o.SortID "
        dtHead = tpConnect.SqlConnector.GetData(sqlcomHead)

        '------->
        Druck = New clsDruckAllgemein(IIf(nVorschau, _
                                         clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, _
                                         clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                         App.ProgPfad.DatenPfad, _
                                         App.ProgPfad.LokalerPfad)

        ' Daten Speichern und auf Druck-Layout erstellen
        For Each dr As DataRow In dtHead.Rows

            ' A null resource ID becomes -1, which is concatenated as a number and then matches no
            ' print rows.
            RessourceId = UtilString.NZ(dr.Item("RessourceId"), -1)
            ' Kopf nach RessId eins.
            sqlcomHead.CommandText = "SELECT TOP 1 '" & Replace(Eingrenzung, "'", "''") & "' As Eingrenzung, " & _
                                     " e.RessourceId, o.Bezeichnung As [Personal_Arbeitsmittel], o.AngestelltenNr " & _
                                     " FROM pm_EinsatzlisteDrucken As e " & _
                                     " INNER JOIN pm_Objekte As o ON o.RessourceId=e.RessourceId " & _
                                     " WHERE e.RechnerId='" & RechnerId & _
                                     "' AND e.RessourceId=" & RessourceId
            dtHead = tpConnect.SqlConnector.GetData(sqlcomHead)
            dsHead = New DataSet
            dsHead.Tables.Add(dtHead)

            ' Details nach RessId eins.
            sqlcomHead.CommandText = "SELECT e.ProjektId, e.LfdNr, e.RessourceId, " & _
                                     " o.Bezeichnung As [Personal_Arbeitsmittel], e.Beschreibung," & _
                                     " Convert(varchar(10), e.Anfang, 104) As Beginn, " & _
                                     " Convert(varchar(5), e.Anfang, 108) As BeginnZeit," & _
                                     " Convert(varchar(10), e.Ende, 104) As Ende, " & _
                                     " Convert(varchar(5), e.Ende, 108) As EndeZeit," & _
                                     " e.ProjektNr, e.RegieVorgNr, " & _
                                     " p.Bezeichnung As Terminart," & _
                                     " e.TerminartRot, e.TerminartGelb, e.TerminartBlau," & _
                                     " e.Kdnr, e.KdSuchName, e.KdName1, e.KdName2, e.KdStraße, e.KdPLZ, e.KdOrt, e.KdTel, e.KdHandy, " & _
                                     " e.KdFahrtzone As KdFahrtzoneNr, z.Bezeichnung As KdFahrtzone, " & _
                                     " dbo.TP_GetZuRessourcen(e.ProjektId, e.LfdNr, e.RessourceId) As ZuRessourcen," & _
                                     " e.Sachbearbeiter, " & _
                                     " e.RegieAbANummer, e.RegieWatNummer " & _
                                     " FROM pm_EinsatzlisteDrucken As e " & _
                                     " INNER JOIN pm_Projekte As p ON p.ProjektId=e.ProjektId " & _
                                     " INNER JOIN pm_Objekte As o ON o.RessourceId=e.RessourceId " & _
                                     " LEFT  JOIN Fahrtzone As z ON z.Nummer=e.KdFahrtzone " & _
                                     " WHERE e.RechnerId='" & RechnerId & _
                                     "' AND e.RessourceId=" & RessourceId & _
                                     " ORDER BY e.Anfang"

            dtDetails = tpConnect.SqlConnector.GetData(sqlcomHead)
            dsDetails = New DataSet
            dsDetails.Tables.Add(dtDetails)

            ' Each resource becomes a separate document with its own head and detail sets.
            Druck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Einsatzliste, nVorlageNr, _
                                                                dsHead, _
                                                                dsDetails, _
                                                                "Terminplaner Einsatzliste"), _
                              "Terminplaner Einsatzliste")
        Next
        Return Nothing
    End Function

#End Region

#Region "EinsatzlisteLaufend"

    ''' <summary>
    ''' Follows the same pattern as the Einsatzliste setup, but the head carries only Eingrenzung.
    ''' AngestelltenNr moves into the detail rows, because one document lists all resources.
    ''' </summary>
    Public Function CreateFormulartyp_EinsatzlisteLaufend() As Boolean
        Dim sqlcomHead As SqlCommand
        Dim dtHead, dtDetail As DataTable
        Dim dsHead, dsDetail As DataSet

        ' Vorlage Head
        sqlcomHead = tpConnect.SqlConnector.CreateSqlCommand
        sqlcomHead.CommandText = "SELECT TOP 1 '01.07.2009 - 08.07.2009' As Eingrenzung" & _
                                 " FROM Adressen"

        dtHead = tpConnect.SqlConnector.GetData(sqlcomHead)
        dsHead = New DataSet
        dsHead.Tables.Add(dtHead)

        ' Vorlage Detail
        sqlcomHead.CommandText = "SELECT TOP 1 10 As AngestelltenNr, 1 As ProjektId, 11264 As LfdNr, 8 As RessourceId," & _
                                 " 'Mustermann, Max' As [Personal_Arbeitsmittel]," & _
                                 " 'OG Links, Wasserschaden' As Beschreibung," & _
                                 "  '29.06.2009' As Beginn, '08:00' As BeginnZeit, '29.06.2009' As Ende, '10:00' As EndeZeit," & _
                                 " 'A090001' As ProjektNr, 'V091901' As RegieVorgNr, 'Musterstadt fix' As Terminart," & _
                                 " 197 As TerminartRot, 214 As TerminartGelb, 255 As TerminartBlau, 500 As KdNr, " & _
                                 " 'MUSTER' As KdSuchName, 'Muster GmbH & Co.KG' As KdName1, 'Software' As KdName2," & _
                                 " 'Musterstraße 1' As KdStraße, '12345' As KdPLZ, 'Musterstadt' As KdOrt, " & _
                                 " '0000/000000' As KdTel, '0170/0000000' As KdHandy, 1 As KdFahrtzoneNr," & _
                                 " 'Musterstadt Nord' As KdFahrtzone, '- Fahrzeug, großer Sprinter' As ZuRessourcen," & _
                                 " 'Sachbearbeiter1' As Sachbearbeiter, " & _
                                 " 'A098373' As RegieAbANummer, 'W093334' As RegieWatNummer " & _
                                 " FROM [Adressen] "
        dtDetail = tpConnect.SqlConnector.GetData(sqlcomHead)
        dsDetail = New DataSet
        dsDetail.Tables.Add(dtDetail)

        ' Formulartyp speichern
        Dim LLerstellen As New clsCreateFormulartyp
        LLerstellen.CreateFormularTyp(SqlConnect.GetSqlCon, _
                                       FormularTyp.EinsatzlisteLaufend, _
                                       1, 2, "$Daten$Formular\TP_EinsatzlisteLaufend.LST", _
                                       "Terminplaner.EinsatzlisteLaufend", _
                                       "Terminplaner EinsatzlisteLaufend", _
                                       "1.Vorlage / Quatero", _
                                       dsHead, dsDetail)
        Return True
    End Function

    ''' <summary>
    ''' Builds a single document listing every resource, with the Eingrenzung text as its only head
    ''' field.
    ''' </summary>
    Public Function Drucken_EinsatzlisteLaufend(ByVal Eingrenzung As String, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Dim sqlcomHead As SqlCommand
        Dim dtHead, dtDetails As DataTable
        Dim dsHead, dsDetails As DataSet
        '-----------------
        Dim Druck As clsDruckAllgemein
        Dim RechnerId As String
        '--->
        RechnerId = Replace(tpConnect.SqlConnector.GetSqlComputerId, "'", "''")
        sqlcomHead = tpConnect.SqlConnector.CreateSqlCommand

        EinsatzlisteRGBEintragen()

        ' Kopfdaten
        sqlcomHead.CommandText = "SELECT TOP 1 '" & Replace(Eingrenzung, "'", "''") & "' As Eingrenzung" & _
                                 " FROM pm_EinsatzlisteDrucken "
        dtHead = tpConnect.SqlConnector.GetData(sqlcomHead)
        dsHead = New DataSet
        dsHead.Tables.Add(dtHead)

        ' Details nach RessId eins.
        sqlcomHead.CommandText = "SELECT e.ProjektId, e.LfdNr, e.RessourceId, " & _
                                 "o.AngestelltenNr, o.SortID, " & _
                                 " o.Bezeichnung As [Personal_Arbeitsmittel], e.Beschreibung," & _
                                 " Convert(varchar(10), e.Anfang, 104) As Beginn, " & _
                                 " Convert(varchar(5), e.Anfang, 108) As BeginnZeit," & _
                                 " Convert(varchar(10), e.Ende, 104) As Ende, " & _
                                 " Convert(varchar(5), e.Ende, 108) As EndeZeit," & _
                                 " e.ProjektNr, e.RegieVorgNr, " & _
                                 " p.Bezeichnung As Terminart," & _
                                 " e.TerminartRot, e.TerminartGelb, e.TerminartBlau," & _
                                 " e.Kdnr, " & _
                                 " e.KdSuchName, e.KdName1, e.KdName2, e.KdStraße, e.KdPLZ, e.KdOrt, e.KdTel, e.KdHandy, " & _
                                 " e.KdFahrtzone As KdFahrtzoneNr, z.Bezeichnung As KdFahrtzone, " & _
                                 " dbo.TP_GetZuRessourcen(e.ProjektId, e.LfdNr, e.RessourceId) As ZuRessourcen," & _
                                 " e.Sachbearbeiter, " & _
                                 " e.RegieAbANummer, e.RegieWatNummer " & _
                                 " FROM pm_EinsatzlisteDrucken As e " & _
                                 " INNER JOIN pm_Projekte As p ON p.ProjektId=e.ProjektId " & _
                                 " INNER JOIN pm_Objekte As o ON o.RessourceId=e.RessourceId " & _
                                 " LEFT  JOIN Fahrtzone As z ON z.Nummer=e.KdFahrtzone " & _
                                 " WHERE e.RechnerId='" & RechnerId & "'" & _
                                 " ORDER BY o.SortID, e.Anfang"

        dtDetails = tpConnect.SqlConnector.GetData(sqlcomHead)
        dsDetails = New DataSet
        dsDetails.Tables.Add(dtDetails)


        Druck = New clsDruckAllgemein(IIf(nVorschau, _
                                         clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, _
                                         clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                         App.ProgPfad.DatenPfad, _
                                         App.ProgPfad.LokalerPfad)

        ' Only one document is added for the whole list.
        Druck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.EinsatzlisteLaufend, nVorlageNr, _
                                                                dsHead, _
                                                                dsDetails, _
                                                                "Terminplaner EinsatzlisteLaufend"), _
                            "Terminplaner EinsatzlisteLaufend")

    End Function

#End Region

#Region "SQL Statements"
    ''' <summary>
    ''' Writes each print row's project colour into its TerminartRot, TerminartGelb and
    ''' TerminartBlau columns as separate bytes. Rows of the editable set and of the colour query
    ''' are paired by position, so both queries must keep the same RechnerId filter and the LfdNr
    ''' order. The left join keeps entries without a matching project, with a null colour.
    ''' </summary>
    Private Sub EinsatzlisteRGBEintragen()
        Dim RechnerId As String = Replace(tpConnect.SqlConnector.GetSqlComputerId(), "'", "''")
        Dim c As Color
        Dim i As Integer

        ' RGB-Farben in der Tabelle updaten
        Dim SqlResult As SqlConnectResult = tpConnect.SqlConnector.GetDataEdit("SELECT * FROM pm_EinsatzlisteDrucken WHERE RechnerId='" & RechnerId & "' ORDER BY LfdNr")
        Dim dt As DataTable = tpConnect.SqlConnector.GetData( _
                                            "SELECT p.Farbe " & _
                                            " FROM pm_EinsatzlisteDrucken As e LEFT OUTER JOIN pm_Projekte As p ON p.ProjektID=e.ProjektId" & _
                                            " WHERE RechnerId='" & RechnerId & _
                                            "' ORDER BY e.LfdNr")

        i = 0
        For Each dr As DataRow In dt.Rows
            ' FromWin32 reads the integer as 0x00BBGGRR. A null colour falls back to &HFFFFFF,
            ' which is white, so R, G and B are each 255.
            c = ColorTranslator.FromWin32(UtilInt.NZ(dr.Item("Farbe"), &HFFFFFF))
            SqlResult.DataTable.Rows(i)("TerminartRot") = c.R
            SqlResult.DataTable.Rows(i)("TerminartGelb") = c.G
            SqlResult.DataTable.Rows(i)("TerminartBlau") = c.B
            i += 1
        Next
        ' Writes the edited values back through the editable result; without this, the print
        ' queries would read the old colours.
        SqlResult.SaveChanges()
    End Sub
#End Region

#Region " Terminbestätigung"

    ''' <summary>
    ''' Registers the confirmation form. Its head sample carries every customer, billing and Regie
    ''' field the print query delivers, under the same aliases.
    ''' </summary>
    Public Function CreateFormulartyp_Terminbestätigung() As Boolean
        Dim sqlcommand As SqlCommand

        ' Vorlage Head
        sqlcommand = tpConnect.SqlConnector.CreateSqlCommand
        sqlcommand.CommandText = "SELECT TOP 1 1 As ProjektId, 11264 As LfdNr, 'Mustermann, Max' As [Monteur]," & _
                                " 'OG Links, Wasserschaden' As Beschreibung, " & _
                                " '29.06.2009' As Beginn, '08:00' As BeginnZeit, '29.06.2009' As Ende, '10:00' As EndeZeit," & _
                                " 'A090001' As ProjektNr, 'V09198801' As RegieVorgNr, 500 As KdNr, 'Firma' As KdAnrede, " & _
                                " 'MUSTER' As KdSuchName, 'Muster GmbH & Co.KG' As KdName1, 'Software' As KdName2," & _
                                " 'Musterstraße 1' As KdStraße, '12345' As KdPLZ, 'Musterstadt' As KdOrt, " & _
                                " '0000/000000' As KdTel, '0000/0000000' As KdFax, '0170/0000000' As KdHandy," & _
                                " 'Sehr geehre Firma Quatero' As KdBriefanrede, 'Mustermann' As KdZuHaenden," & _
                                " 'info@firma.example' As KdeMail, 'Sachbearbeiter1' As Sachbearbeiter, " & _
                                " 500 As [Regie.Rech_KundenNr], 'Quatero' As [Regie.Rech_Suchname], 'Muster GmbH & Co.KG' As [Regie.Rech_Name1], " & _
                                "'Software' As [Regie.Rech_Name2], 'Mustermann' As [Regie.Rech_Name3],  " & _
                                " 'Musterstraße 1' As [Regie.Rech_Strasse], '12345' As [Regie.Rech_PLZ], 'Musterstadt' As [Regie.Rech_Ort], " & _
                                "'Firma' As [Regie.Rech_Anrede], '0000/000000' As [Regie.Rech_Telefon], " & _
                                " 'V091988' As [Regie.VorgangsNr], " & _
                                "'20.06.2009' As [RegieTermin.Erteilt_Am], 'Herr Mustermann' As [RegieTermin.Erteilt_Durch], 'telefonisch' As [RegieTermin.Erteilt_Wie], " & _
                                " 'A098373' As [Regie.AbANummer], 'W093334' As [Regie.WatNummer] " & _
                                " FROM [Adressen]"

        Dim dt As DataTable = tpConnect.SqlConnector.GetData(sqlcommand)
        Dim dsHead As New DataSet
        dsHead.Tables.Add(dt)

        ' Vorlage Detail
        sqlcommand.CommandText = "SELECT TOP 1 'KeineDetails' As DetailDummy FROM Adressen"
        Dim dtDetail As DataTable = tpConnect.SqlConnector.GetData(sqlcommand)
        Dim dsDetail As New DataSet()
        dsDetail.Tables.Add(dtDetail)

        ' Formulartyp speichern
        Dim LLerstellen As New clsCreateFormulartyp
        LLerstellen.CreateFormularTyp(SqlConnect.GetSqlCon, _
                                       FormularTyp.Terminbestätigung, _
                                       1, 2, "$Daten$Formular\TP_Terminbestätigung.LST", _
                                       "Terminplaner.Terminbestätigung", _
                                       "Terminplaner Terminbestätigung", _
                                       "1.Vorlage / Quatero", _
                                       dsHead, dsDetail)
        Return True
    End Function

    ''' <summary>
    ''' Prints one confirmation document per selected row, and returns False when no row is
    ''' selected.
    ''' </summary>
    Public Function Drucken_Terminbestätigung(ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean
        Dim dtGrid As DataTable
        Dim dtRow As DataRow

        Dim sqlcomHead As SqlCommand
        Dim dtHead As DataTable
        Dim dsHead As DataSet

        Dim Druck As clsDruckAllgemein

        Dim RechnerId As String

        '--->
        RechnerId = Replace(tpConnect.SqlConnector.GetSqlComputerId, "'", "''")
        sqlcomHead = tpConnect.SqlConnector.CreateSqlCommand

        ' Only rows marked with Auswahl=1 for this computer are printed, ordered by customer name
        ' and then by start.
        dtGrid = tpConnect.SqlConnector.GetData( _
                            "SELECT ID" & _
                            " FROM pm_BestaetigungDrucken" & _
                            " WHERE Auswahl=1 AND RechnerId='" & RechnerId & _
                            "' ORDER BY KdName1, Anfang")

        ' With nothing selected, the method returns before any print object is created.
        If dtGrid.Rows.Count <= 0 Then
            Return False
        End If

        Druck = New clsDruckAllgemein(IIf(nVorschau, _
                                         clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, _
                                         clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                         App.ProgPfad.DatenPfad, _
                                         App.ProgPfad.LokalerPfad)

        ' Daten Speichern und auf Druck-Layout erstellen
        For Each dtRow In dtGrid.Rows
            ' Details nach RessId eins.
            sqlcomHead.CommandText = " SELECT tmp.ProjektId, tmp.LfdNr, tmp.Monteur, tmp.Beschreibung, tmp.Anfang As Beginn, " & _
                                     " Convert(varchar(5), tmp.Anfang, 108) As BeginnZeit, tmp.Ende, Convert(varchar(5), tmp.Ende, 108) As EndeZeit," & _
                                     " tmp.ProjektNr, tmp.RegieVorgNr,  " & _
                                     " tmp.KdNr, tmp.KdAnrede, tmp.KdSuchName, tmp.KdName1, tmp.KdName2, tmp.KdStraße, tmp.KdPLZ, tmp.KdOrt, tmp.KdTel, tmp.KdFax, " & _
                                     " tmp.KdHandy, tmp.KdBriefanrede, tmp.KdZuHänden As KdZuHaenden, tmp.KdeMail, tmp.Sachbearbeiter, " & _
                                     " kt.KundenNummer As [Regie.Rech_KundenNr], kt.Suchname As [Regie.Rech_Suchname], kt.Name1 As [Regie.Rech_Name1], " & _
                                     " kt.Name2 As [Regie.Rech_Name2], kt.Name3 As [Regie.Rech_Name3], kt.Strasse As [Regie.Rech_Strasse],  " & _
                                     " kt.PLZ As [Regie.Rech_PLZ], kt.Ort As [Regie.Rech_Ort], kt.Anrede As [Regie.Rech_Anrede], kt.Telefon As [Regie.Rech_Telefon],  " & _
                                     "  kt.Nummer As [Regie.VorgangsNr], kttm.Erteilt_Am As [RegieTermin.Erteilt_Am], kttm.Erteilt_Durch As [RegieTermin.Erteilt_Durch], " & _
                                     "kttm.Erteilt_Wie As [RegieTermin.Erteilt_Wie], " & _
                                     " tmp.RegieAbANummer As [Regie.AbANummer], tmp.RegieWatNummer As [Regie.WatNummer] " & _
                                     " FROM pm_BestaetigungDrucken As tmp " & _
                                     " LEFT OUTER JOIN pm_Termin_Regie_Verknüpfung AS Rv ON Rv.ProjektID=tmp.ProjektId AND Rv.LfdNr=tmp.LfdNr " & _
                                     " LEFT OUTER JOIN KleinteilKopf AS kt ON kt.Nummer = SUBSTRING(Rv.VorgangNr_Regie, 0, LEN(Rv.VorgangNr_Regie) - 1) " & _
                                     "  LEFT OUTER JOIN KT_ABA_Termin AS kttm ON kttm.Nummer = SUBSTRING(Rv.VorgangNr_Regie, 0, LEN(Rv.VorgangNr_Regie) - 1) AND kttm.LfdNr = SUBSTRING(Rv.VorgangNr_Regie, LEN(Rv.VorgangNr_Regie) - 1, 2)  " & _
                                     " WHERE tmp.Auswahl=1 AND RechnerId='" & RechnerId & _
                                     "' AND tmp.ID=" & UtilInt.NZ(dtRow.Item("ID"))
            dtHead = tpConnect.SqlConnector.GetData(sqlcomHead)
            dsHead = New DataSet
            dsHead.Tables.Add(dtHead)

            ' Builds a dummy detail set for each document, with the same shape as the registration
            ' sample.
            sqlcomHead.CommandText = "SELECT TOP 1 'KeineDetails' As DetailDummy FROM Adressen"
            Dim dtDetail As DataTable = tpConnect.SqlConnector.GetData(sqlcomHead)
            Dim dsDetail As New DataSet()
            dsDetail.Tables.Add(dtDetail)

            ' Adds one document per selected confirmation, in the customer-name order of the
            ' selection query.
            Druck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Terminbestätigung, nVorlageNr, _
                                                                dsHead, _
                                                                dsDetail, _
                                                                "Terminplaner Terminbestätigung"), _
                              "Terminplaner Terminbestätigung")
        Next
    End Function

#End Region


End Class
