Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Quatero.Projektauftrag.Datenzugriff

''' <summary>
''' Answers the calls of IProjektauftragService (069's AccessAufrufe) with the order classes of
''' 022/054 and the windows of 024.
''' </summary>
Public Class MainServiceProvider
    Inherits BaseServiceType
    Implements IProjektauftragService

    Public Sub New()
        Dim strConnect = SqlConnect.GetConnectionString
        clsVorgaben.SetDBConnectString(strConnect)
        Regieauftrag.Datenzugriff.DBConnect.SetDBConnectString(strConnect)
        ProjektRegieauftrag.Basis.DBConnect.SetDBConnectString(strConnect)
    End Sub

    Public Function PositionKennungEingabe(ByVal GAEBBieter As Boolean, ByVal AktKennung As String) As String Implements IProjektauftragService.PositionKennungEingabe
        Return New WPFAccess.AccessAufrufe().PositionKennungEingabe(GAEBBieter, AktKennung)
    End Function

    ''' <summary>Creates the order (ProjektauftragAnlegen) and shows it.</summary>
    Public Sub AuftragFuerKundeAnlegen(ByVal Kundennummer As Integer, ByVal ZielStatus As Integer, ByVal ArtikelAusUGSÜbernehmen As Boolean, ByVal AdrBauherr As Integer, ByVal AdrProjekt As Integer, ByVal AdrPostanschrift As Integer) Implements IProjektauftragService.AuftragFuerKundeAnlegen
        Dim AuftragNr = ProjektauftragAnlegen(Kundennummer, ZielStatus, ArtikelAusUGSÜbernehmen, AdrBauherr, AdrProjekt, AdrPostanschrift)
        If AuftragNr <> "" Then ShowProjektauftrag(AuftragNr)
    End Sub

    ''' <summary>
    ''' A project order with the next number of the project order range for the customer (group 1)
    ''' in status ZielStatus; builder, project and postal address when given, the articles chosen
    ''' in ArtikelUGS as its positions when asked. Returns its number ("" when no number was had).
    ''' </summary>
    Public Function ProjektauftragAnlegen(ByVal Kundennummer As Integer, ByVal ZielStatus As Integer, ByVal ArtikelAusUGSÜbernehmen As Boolean, ByVal AdrBauherr As Integer, ByVal AdrProjekt As Integer, ByVal AdrPostanschrift As Integer) As String
        Dim AuftragNr As String = CStr(New Basis.Nummernkreise(Basis.Nummernkreise.Beleg.Projektauftrag).NeueNummer)
        If AuftragNr = "" Then Return ""

        Dim cmd As New SqlClient.SqlCommand("SELECT SuchName FROM Adressen WHERE Gruppe = 1 AND Nummer = @Nummer", SqlConnect.GetSqlCon)
        cmd.Parameters.AddWithValue("@Nummer", Kundennummer)
        evrovanProjektauftrag.ProjektauftragAnlegen(AuftragNr, ZielStatus, Kundennummer, If(cmd.ExecuteScalar, "").ToString, "")

        ' The project's columns as the order copy names them (evrovanProjektauftrag.7).
        Dim TA As New tblProjekteTableAdapters.ProjekteTableAdapter
        Dim Projekt = TA.GetDataByProjektNr(AuftragNr).Single
        If AdrBauherr <> 0 Then Projekt.AdrBetreiber = AdrBauherr
        If AdrProjekt <> 0 Then Projekt.AdrBaustelle = AdrProjekt
        If AdrPostanschrift <> 0 Then Projekt.AdrAuftragAnschrift = AdrPostanschrift
        TA.Update(Projekt)
        ' The customer (21) and postal address (22) stand with the order (Auftrag_Adr), as its window stores them on
        ' loading it (clsAuftragAdresse.ReadFromAdresse); the search by name reads them there.
        For Each Adr In {New With {.Gruppe = 21, .Nummer = Kundennummer}, New With {.Gruppe = 22, .Nummer = If(AdrPostanschrift <> 0, AdrPostanschrift, Kundennummer)}}
            Dim Ins As New SqlClient.SqlCommand("INSERT INTO Auftrag_Adr (Gruppe, AuftragNr, SuchName, Anrede, Name1, Name2, Straße, Land, PLZ, Ort, Telefon, Fax, zuHänden, eMail, Handy, AuftragStatus, SonstKey, AdrGruppe, AdrNummer)" &
                " SELECT @Gruppe, @AuftragNr, SuchName, Anrede, Name1, Name2, Straße, Land, PLZ, Ort, Telefon, Fax, zuHänden, eMail, Handy, 0, '', 1, Nummer FROM Adressen WHERE Gruppe = 1 AND Nummer = @Nummer", SqlConnect.GetSqlCon)
            Ins.Parameters.AddWithValue("@Gruppe", Adr.Gruppe)
            Ins.Parameters.AddWithValue("@AuftragNr", AuftragNr)
            Ins.Parameters.AddWithValue("@Nummer", Adr.Nummer)
            Ins.ExecuteNonQuery()
        Next
        If ArtikelAusUGSÜbernehmen Then ArtikelUGSUebernehmen(AuftragNr, ZielStatus)
        Return AuftragNr
    End Function

    ''' <summary>The articles chosen in ArtikelUGS become the positions of the order's status.</summary>
    Private Shared Sub ArtikelUGSUebernehmen(ByVal AuftragNr As String, ByVal AuftragStatus As Integer)
        Call New clsProjektauftrag(AuftragNr, False).PositionenZuStatus(AuftragStatus, "", False).ArtikelUGS_Einfuegen(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Lists the project and small order notes due for follow-up (up to today) of the current user.
    ''' </summary>
    Public Sub CheckWiedervorlagen() Implements IProjektauftragService.CheckWiedervorlagen
        Dim cmd As New SqlClient.SqlCommand("SELECT 'Projektauftrag ' + AuftragNr AS Vorgang, WiedervorlageDatum, Notiz FROM Auftrag_Bemerkung" &
            " WHERE Wiedervorlage = 1 AND WiedervorlageDatum <= @Heute AND Bearbeiter = @Benutzer" &
            " UNION ALL SELECT 'Regieauftrag ' + AuftragNr, WiedervorlageDatum, Notiz FROM Kleinteil_Bemerkung" &
            " WHERE Wiedervorlage = 1 AND WiedervorlageDatum <= @Heute AND Bearbeiter = @Benutzer ORDER BY WiedervorlageDatum", SqlConnect.GetSqlCon)
        cmd.Parameters.AddWithValue("@Heute", Date.Today)
        cmd.Parameters.AddWithValue("@Benutzer", Basis.ZugriffRecht.GetCurrentUserName)
        Dim dt As New DataTable
        Call New SqlClient.SqlDataAdapter(cmd).Fill(dt)
        If dt.Rows.Count > 0 Then
            MsgBox(String.Join(vbCrLf, dt.AsEnumerable.Select(Function(r) r!Vorgang & " (" & Format(r!WiedervorlageDatum, "dd.MM.yyyy") & "): " & r!Notiz.ToString)),
                   MsgBoxStyle.Information, "Wiedervorlagen")
        End If
    End Sub

    ''' <summary>
    ''' The files of the order (Quelle 1 small order, 2 project order) in the directory viewer,
    ''' where the files sent with its ZUGFeRD invoice are marked; OK saves the marks.
    ''' </summary>
    Public Sub SetZUGFeRDDateien(ByVal Quelle As Integer, ByVal VorgangNr As String) Implements IProjektauftragService.SetZUGFeRDDateien
        Dim Vorgang As Object = If(Quelle = 1, CObj(New Regieauftrag.Datenzugriff.clsRegieauftrag(VorgangNr)), New clsProjektauftrag(VorgangNr))
        Dim V As New Basis.WPF.ctlDirectoryViewer With {.DataContext = Vorgang, .DisplayDirectory = Vorgang.AuftragFilesPfad, .MinWidth = 600, .MinHeight = 400}
        Dim W As New Window
        Fenster.Aufbauen(W, "ZUGFeRD-Dateien " & VorgangNr, V)
        If W.ShowDialog() = True Then Vorgang.SaveChanges()
    End Sub

    ''' <summary>Opens the order's position editing; the call returns at once.</summary>
    Public Sub ShowProjektauftrag(ByVal AuftragNr As String) Implements IProjektauftragService.ShowProjektauftrag
        Application.Current.Dispatcher.BeginInvoke(Sub() Call New MainWindow(AuftragNr).Show())
    End Sub

    ''' <summary>
    ''' The exchange folder with the measurement app below the data path: Empfang holds the files
    ''' the app sent, a folder per receiver the orders sent to it.
    ''' </summary>
    Private Shared Function AufmassAppPfad(ByVal Unterordner As String) As String
        Dim strPfad = IO.Path.Combine(Basis.App.ProgPfad.DatenPfad, "AufmassApp", Unterordner)
        IO.Directory.CreateDirectory(strPfad)
        Return strPfad
    End Function

    ''' <summary>
    ''' The files received from the measurement app; OK imports the chosen one into the order it
    ''' names (created when missing) and shows the messages of the import.
    ''' </summary>
    Public Sub ShowAufmassApp() Implements IProjektauftragService.ShowAufmassApp
        Dim lst As New ListBox With {.MinWidth = 400, .MinHeight = 200, .ItemsSource = IO.Directory.GetFiles(AufmassAppPfad("Empfang"), "*.xml")}
        Dim W As New Window
        Fenster.Aufbauen(W, "Aufmaß-App: empfangene Dateien", lst)
        If W.ShowDialog() = True AndAlso lst.SelectedItem IsNot Nothing Then
            Dim Meldungen As New ObjectModel.Collection(Of String)
            Dim OK = New clsProjektauftrag().ImportXMLAsAufmassApp(CStr(lst.SelectedItem), Meldungen)
            If Meldungen.Count > 0 OrElse Not OK Then MsgBox(String.Join(vbCrLf, Meldungen), MsgBoxStyle.Exclamation, "Aufmaß-App")
        End If
    End Sub

    ''' <summary>
    ''' Writes the order with its measurement sheets for the receiver's app, marks its positions as
    ''' sent to that receiver and notes the sending in the order.
    ''' </summary>
    Public Sub SendenAnAufmassApp(ByVal AuftragNr As String, ByVal Empfaenger As Integer) Implements IProjektauftragService.SendenAnAufmassApp
        Dim objAuftrag As New clsProjektauftrag(AuftragNr, False)
        Dim objPositionen = objAuftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False)
        objAuftrag.ExportAufmassAppToXML(IO.Path.Combine(AufmassAppPfad(CStr(Empfaenger)), AuftragNr & ".xml"))
        objPositionen.SetVersendetAnAufmassApp(Empfaenger, True)
        objPositionen.SaveDataTableToDB()
        objAuftrag.SetAuftragAnAufmassAppGesendet()
    End Sub

End Class
