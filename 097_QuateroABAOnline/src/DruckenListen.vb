' Registers and prints the online timesheet form, form type 8100. FormulareErstellen registers the
' form's field layout from a one-row sample query. ABA_OnlineStundenZettel_Drucken reads timesheet
' data for the date range and technician set in the properties. It passes that data as two
' datasets to a list-and-label data provider, either appended to an existing print job held in DP
' or sent through a new clsDruckAllgemein job.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine
Imports Quatero.Artikel.Daten
Imports Quatero.Adressen.Allgemein.Daten
Imports Quatero.WebService.TelbeNia.Artikel.Interface
Imports System.Data.SqlClient
Imports Quatero.RegieDaten

Public Class DruckenListen

    ''' <summary>
    ''' The numeric value 8100 is the key used both when registering the form and when printing it.
    ''' </summary>
    Enum FormularTyp
        ABA_Online_StundenZettel = 8100

    End Enum


    Private Class CreateFormulartyp
        ''' <summary>
        ''' The same command is run through the order connector and the article connector, and the
        ''' results are registered with the list file path and names under form type 8100; it
        ''' returns True whenever no exception escapes.
        ''' </summary>
        Public Function CreateFormulartyp_ABA_OnlineStundenZettel() As Boolean
            Dim cmd = RegieDaten.RegieAuftrag.SqlConnector.CreateSqlCommand()


            ' Every column is a constant, so TOP 1 on Adressen only supplies one row whose column
            ' names and types define the form fields.
            cmd.CommandText = "SELECT TOP 1 '01.01.2010 08:00' as Von, '01.01.2010 17:00' as Bis, 'VonBisText' as VonBisText,1.11 as Dauer, 1.11 as Dauer_Stunden, 99 as Monteur, 'KST' as Kostenstelle,'Bemerkung' as Bemerkung, '01' as LfdNr_Termin, 'AuszuführendeArbeiten' as ArbeitsauftragBemerkung,'Alles wieder gut' as DurchgeführteArbeiten, 1233 AS B_KundenNummer, 'B_Suchname' as B_Suchname,'B_Name1' as B_Name1,'B_Name2' as B_Name2,'B_Strasse' AS B_Strasse,'B_PLZ' as B_PLZ,'B_Ort' as B_Ort,'Mitarbeiter Email' as MitarbeiterEmail, 'Mitarbeitername' as Monteurname, 'Vorgang' as Vorgang, 0 as Typ, 'Arbeit' as Typ_String FROM Adressen"
            Dim dt = RegieDaten.RegieAuftrag.SqlConnector.GetData(cmd)
            Dim HauptDaten = New DataSet
            HauptDaten.Tables.Add(dt)

            Dim dtArtikelSuche = Artikel_SqlConnector.SqlConnector.GetData(cmd)
            Dim ArtikelSucheDaten = New DataSet
            ArtikelSucheDaten.Tables.Add(dtArtikelSuche)

            Dim BaseCreateFormularDatei = New clsCreateFormulartyp
            BaseCreateFormularDatei.CreateFormularTyp(SqlConnect.GetSqlCon(), FormularTyp.ABA_Online_StundenZettel, 1, 2, "$Daten$Formular\ABA_StundenListe.LST", "ABA_Online.Stundenzettel", "ABA Online Stundenzettel", "1.Vorlage", HauptDaten, ArtikelSucheDaten)

            Return True
        End Function
    End Class

    ''' <summary>
    ''' Only registers the form type; nothing is printed.
    ''' </summary>
    Public Sub FormulareErstellen()
        Dim Create As New CreateFormulartyp

        Create.CreateFormulartyp_ABA_OnlineStundenZettel()


    End Sub

    ''' <summary>
    ''' Vorlage defaults to 1 and selects the template; VonDatum, BisDatum and Monteur filter the
    ''' timesheet query.
    ''' </summary>
    Public Property Vorlage As Integer = 1
    Public Property VonDatum As Date
    Public Property BisDatum As Date
    Public Property Monteur As Integer
    Public Property Emailadresse As String
    Public Property Ausgabe As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus

    ''' <summary>
    ''' When a caller sets DP and its current receiver has a preview tree node, the document is
    ''' appended to that provider's print master; otherwise DP is replaced by a new provider.
    ''' </summary>
    Public Property DP As clsBaseLLDatenProvider = Nothing
    Public Sub ABA_OnlineStundenZettel_Drucken()
        Try


            Dim daten = New DataTable
            Dim datenUeberschrift As DataTable
            Dim Auftrag = New RegieDaten.RegieAuftrag
            ' A Nothing or empty result ends the method without printing or messages.
            Dim Stundenzettel = Auftrag.GetStundenZettelDt(VonDatum, BisDatum, Monteur)
            If Stundenzettel Is Nothing OrElse Stundenzettel.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Copies the column layout, then only row 0, so the main dataset holds the first
            ' timesheet row; with five rows returned, four are dropped here.
            For Each spalte As DataColumn In Stundenzettel.Columns
                daten.Columns.Add(spalte.ColumnName, spalte.DataType)
            Next
            daten.Rows.Add()
            For Each Spalte As DataColumn In daten.Columns
                daten.Rows(0)(Spalte.ColumnName) = Stundenzettel.Rows(0)(Spalte.ColumnName)
            Next

            ' The unchanged query is run again and its full result becomes the second dataset.
            datenUeberschrift = Auftrag.GetStundenZettelDt(VonDatum, BisDatum, Monteur)
            If daten.Rows.Count > 0 Then
                Dim Ausgabedatei As New DataSet
                Dim AusgabedateiUeberschrift As New DataSet
                Ausgabedatei.Tables.Add(daten)
                AusgabedateiUeberschrift.Tables.Add(datenUeberschrift)
                If DP IsNot Nothing AndAlso DP.AktDatenEmpfänger.VorschauTreeViewNode IsNot Nothing Then
                    ' NZ is applied to the address, and the result becomes the only e-mail
                    ' recipient.
                    DP.eMailEmpfänger = {UtilString.NZ(Emailadresse)}
                    DP.eMailTextAbweichend = VorgabenVerwalten.globalVorgaben.StundeZettel_EmailText
                    DP.eMailBetreffAbweichend = VorgabenVerwalten.globalVorgaben.StundeZettel_EmailBetreff
                    DP.DruckMaster.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.ABA_Online_StundenZettel, Vorlage, Ausgabedatei, AusgabedateiUeberschrift, "ABA Online Stundenzettel"))


                Else
                    ' Starts a separate print job using the Ausgabe mode and the application's
                    ' data and program paths.
                    Dim docbase As New clsDruckAllgemein(Ausgabe, App.ProgPfad.DatenPfad, App.ProgPfad.AnwendungsPfad)


                    DP = New clsAllgemeinerLLDatenProvider(FormularTyp.ABA_Online_StundenZettel, Vorlage, Ausgabedatei, AusgabedateiUeberschrift, "ABA Online Stundenzettel")
                    DP.eMailEmpfänger = {UtilString.NZ(Emailadresse)}
                    DP.eMailTextAbweichend = VorgabenVerwalten.globalVorgaben.StundeZettel_EmailText
                    DP.eMailBetreffAbweichend = VorgabenVerwalten.globalVorgaben.StundeZettel_EmailBetreff

                    docbase.AddDocument(DP)
                End If

            End If
        Catch ex As Exception
            ' Exceptions are shown to the user and not rethrown, so callers cannot tell that
            ' printing failed.
            MsgBox(ex.ToString)
        End Try

    End Sub


End Class
