' Holds one row of the MobileGeräte table as the settings of a mobile device and its assigned
' Monteur, and moves that row between memory and the database. Lesen fills the properties from the
' first matching row, looking up by Nummer when it is set and otherwise by MonteurNummer plus the
' wanted type in IN_GeräteType. Schreiben inserts or updates the row keyed by Nummer. Anlegen
' resets defaults through Init, picks a number and saves at once. The Get helpers clear the value
' they return before calling Lesen, so a failed read yields 0.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System.Windows.Forms
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis

''' <summary>
''' Nummer is the key for every read and write; ID is only read back from the table and never
''' written.
''' </summary>
Public Class MobileGeräteDaten

    Public Property ID As Integer
    Public Property Nummer As Integer
    Public Property Bezeichnung As String
    Public Property MonteurNummer As Integer
    Public Property GeräteID As String
    Public Property Benutzer As String
    Public Property Mwst As Double
    Public Property PreiseAnzeigen As Boolean
    Public Property RechnungsAdresseAnzeigen As Boolean
    Public Property AdressenAbrufen As Boolean
    Public Property Hintergrund As String
    Public Property Zeitraster As Integer
    Public Property ArtikelNummerDrucken As Boolean
    Public Property TerminAendern As Boolean
    Public Property StatusTimerMinuten As Integer
    Public Property GeraeteArt As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp
    Public Property Email As String
    Public Property IDS_Benutzer As String
    Public Property IDS_Passwort As String
    Public Property MesswerteBearbeiten As Boolean
    Public Property AusstattungBearbeiten As Boolean


    ''' <summary>
    ''' ID, MesswerteBearbeiten and AusstattungBearbeiten are not reset here, so they keep earlier
    ''' values when Anlegen is called on a reused object. Mwst starts at the global full VAT rate.
    ''' </summary>
    Private Sub Init()
        Nummer = 0
        Bezeichnung = "Neues Gerät"
        MonteurNummer = 0
        GeräteID = ""
        Benutzer = "Neuer Benutzer"
        Mwst = VorgabenVerwalten.globalVorgaben.MwstSatz_Voll
        PreiseAnzeigen = False
        RechnungsAdresseAnzeigen = True
        AdressenAbrufen = True
        Hintergrund = "evrovan"
        Email = ""
        Zeitraster = 15
        ArtikelNummerDrucken = True
        TerminAendern = False
        StatusTimerMinuten = 15
        IDS_Benutzer = ""
        IDS_Passwort = ""
        GeraeteArt = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Alle
    End Sub

    ''' <summary>
    ''' True only for Nummer 999, the number that Anlegen gives the cloud device, which has
    ''' MonteurNummer -1.
    ''' </summary>
    Public ReadOnly Property Is_EvrovanCloudGerät() As Boolean
        Get
            Return UtilInt.NZ(Nummer, 0) = 999
        End Get
    End Property

    ''' <summary>
    ''' Lesen still searches by Nummer if that is set and uses MonteurNummer only when Nummer is
    ''' empty. If the type fallback in Lesen loads another device of the Monteur, that device's type
    ''' is returned.
    ''' </summary>
    Public Function GetGeräteArtFromMonteur() As Integer
        GeraeteArt = 0
        Lesen()
        Return UtilInt.NZ(GeraeteArt)
    End Function

    ''' <summary>
    ''' Clearing Nummer forces Lesen onto the MonteurNummer and IN_GeräteType path, so MonteurNummer
    ''' must be set first.
    ''' </summary>
    Public Function GetGeräteNummerFromMonteur() As Integer
        Nummer = 0
        Lesen()
        Return UtilInt.NZ(Nummer)
    End Function

    Public Function GetMonteurNummerFromGerät() As Integer
        MonteurNummer = 0
        Lesen()
        Return UtilInt.NZ(MonteurNummer)
    End Function

    ''' <summary>
    ''' Reads by Nummer, then returns Name1 of the Gruppe 4 address whose Nummer equals
    ''' MonteurNummer. If the read fails, MonteurNummer stays 0 and the lookup runs with 0.
    ''' </summary>
    Public Function GetMonteurNameFromGerät() As String
        MonteurNummer = 0
        Lesen()
        Return UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Gruppe=" & 4 & " AND Nummer=" & MonteurNummer))
    End Function

    ''' <summary>
    ''' Returns True when a row was copied into the properties, and False when neither key is set or
    ''' nothing matched. With both keys set, Nummer wins and the device type is ignored.
    ''' </summary>
    Public Function Lesen() As Boolean
        Dim tbl As DataTable = Nothing
        If Not UtilInt.NumLeer(Nummer) Then
            tbl = RegieAuftrag.SqlConnector.GetData("Select * FROM MobileGeräte WHERE Nummer=" & Nummer)
        ElseIf Not UtilInt.NumLeer(MonteurNummer) Then
            ' A null GeraeteArt column counts as 0 in this comparison.
            tbl = RegieAuftrag.SqlConnector.GetData("Select * FROM MobileGeräte WHERE MonteurNummer=" & MonteurNummer & " AND isnull(GeraeteArt,0)=" & IN_GeräteType)
            If tbl.Rows.Count = 0 Then
                'Monteur hat nicht das passende Gerät
                If MitMeldungen Then
                    EvrovanMsgBox.Show("Für den aktuellen Benutzer wurde kein entsprechendes Gerät: " & IN_GeräteType.ToString() & " gefunden - Bitte im Büro prüfen lassen", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
                End If
                ' Falls back to any device of this Monteur, and its first row is loaded even
                ' though its type differs from IN_GeräteType.
                tbl = RegieAuftrag.SqlConnector.GetData("Select * FROM MobileGeräte WHERE MonteurNummer=" & MonteurNummer)
                If tbl.Rows.Count > 0 Then
                    If MitMeldungen Then
                        EvrovanMsgBox.Show("Anderer Gerätetyp gefunden - Bitte im Büro prüfen lassen", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
                    End If
                End If
            End If
        Else
            Return False
        End If
        ' Only the first row is used when several match. The NZ helpers turn null columns into
        ' defaults, while ID is cast directly and must not be null.
        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            ID = CInt(tbl.Rows(0).Item("ID"))
            Nummer = UtilInt.NZ(tbl.Rows(0).Item("Nummer"))
            Bezeichnung = UtilString.NZ(tbl.Rows(0).Item("Bezeichnung"))
            MonteurNummer = UtilInt.NZ(tbl.Rows(0).Item("MonteurNummer"))
            GeräteID = UtilString.NZ(tbl.Rows(0).Item("GeräteID"))
            Benutzer = UtilString.NZ(tbl.Rows(0).Item("Benutzer"))
            Mwst = UtilDouble.NZ(tbl.Rows(0).Item("Mwst"))
            PreiseAnzeigen = UtilBool.NZ(tbl.Rows(0).Item("PreiseAnzeigen"))
            RechnungsAdresseAnzeigen = UtilBool.NZ(tbl.Rows(0).Item("RechnungsAdresseAnzeigen"))
            AdressenAbrufen = UtilBool.NZ(tbl.Rows(0).Item("AdressenAbrufen"))
            Hintergrund = UtilString.NZ(tbl.Rows(0).Item("Hintergrund"))
            Email = UtilString.NZ(tbl.Rows(0).Item("Email"))
            ArtikelNummerDrucken = UtilBool.NZ(tbl.Rows(0).Item("ArtikelNummerDrucken"))
            TerminAendern = UtilBool.NZ(tbl.Rows(0).Item("TerminAendern"))
            StatusTimerMinuten = UtilInt.NZ(tbl.Rows(0).Item("StatusTimerMinuten"))
            Zeitraster = UtilInt.NZ(tbl.Rows(0).Item("Zeitraster"))
            GeraeteArt = UtilInt.NZ(tbl.Rows(0).Item("GeraeteArt"))
            IDS_Benutzer = UtilString.NZ(tbl.Rows(0).Item("IDS_Benutzer"))
            IDS_Passwort = UtilString.NZ(tbl.Rows(0).Item("IDS_Passwort"))
            MesswerteBearbeiten = UtilBool.NZ(tbl.Rows(0).Item("MesswerteBearbeiten"))
            AusstattungBearbeiten = UtilBool.NZ(tbl.Rows(0).Item("AusstattungBearbeiten"))
            Return True
        Else
            If MitMeldungen Then
                ' On the Monteur path Nummer is still the empty value that sent the lookup to
                ' MonteurNummer, so the message shows that value.
                EvrovanMsgBox.Show("Es wurden keine Daten zu der Nummer gefunden: " & Nummer, Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' If the highest Nummer below 999 is 7, the new device gets 8. With an empty table DMax yields
    ''' 0, so the result would be 1, which is bumped to 2. Passing 999 creates the cloud device.
    ''' </summary>
    Public Sub Anlegen(Optional ByVal NeueGeräteNummer As Long = 0)
        Init()
        If NeueGeräteNummer = 0 Then
            Nummer = UtilInt.NZ(RegieAuftrag.SqlConnector.DMax("Nummer", "MobileGeräte", "Nummer<999")) + 1
            If Nummer = 1 Then
                Nummer = 2 'Die 1 ist reserviert!
            End If
        Else
            Nummer = NeueGeräteNummer
        End If
        If Nummer = 999 Then
            GeraeteArt = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Cloud
            Bezeichnung = "EvrovanCloud"
            Benutzer = "EvrovanCloud"
            MonteurNummer = -1
        Else
            Bezeichnung = "Neues Gerät"
            ' Assigns the highest AngestelltenNr found in KT_ABA_Termin as the Monteur.
            MonteurNummer = UtilInt.NZ(RegieAuftrag.SqlConnector.DMax("AngestelltenNr", "KT_ABA_Termin", ""))
        End If
        ' Saves immediately, so the chosen number is taken in the table before the caller edits
        ' the object further.
        Schreiben()
    End Sub

    ''' <summary>
    ''' Inserts when no row with this Nummer exists and updates otherwise. cmd is late-bound because
    ''' both command types offer AddFeldWithValue and Execute.
    ''' </summary>
    Public Sub Schreiben()
        Try
            Dim cmd As Object
            If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("Nummer", "MobileGeräte", "Nummer=" & Nummer.ToString())) Then
                cmd = New SqlShortInsert("MobileGeräte")
            Else
                cmd = New SqlShortUpdate("MobileGeräte", "Nummer=" & Nummer)
            End If
            cmd.AddFeldWithValue("Nummer", Nummer)
            cmd.AddFeldWithValue("Bezeichnung", Bezeichnung)
            cmd.AddFeldWithValue("MonteurNummer", MonteurNummer)
            cmd.AddFeldWithValue("Mwst", Mwst)
            cmd.AddFeldWithValue("Benutzer", Benutzer)
            cmd.AddFeldWithValue("PreiseAnzeigen", PreiseAnzeigen)
            cmd.AddFeldWithValue("RechnungsAdresseAnzeigen", RechnungsAdresseAnzeigen)
            cmd.AddFeldWithValue("AdressenAbrufen", AdressenAbrufen)
            cmd.AddFeldWithValue("Hintergrund", Hintergrund)
            cmd.AddFeldWithValue("Email", Email)
            cmd.AddFeldWithValue("ArtikelNummerDrucken", ArtikelNummerDrucken)
            cmd.AddFeldWithValue("TerminAendern", TerminAendern)
            cmd.AddFeldWithValue("StatusTimerMinuten", StatusTimerMinuten)
            cmd.AddFeldWithValue("Zeitraster", Zeitraster)
            cmd.AddFeldWithValue("GeraeteArt", GeraeteArt)
            cmd.AddFeldWithValue("IDS_Benutzer", IDS_Benutzer)
            cmd.AddFeldWithValue("IDS_Passwort", IDS_Passwort)
            cmd.AddFeldWithValue("MesswerteBearbeiten", MesswerteBearbeiten)
            cmd.AddFeldWithValue("AusstattungBearbeiten", AusstattungBearbeiten)
            cmd.Execute()
        Catch ex As Exception
            ' The error is shown and not rethrown, so callers such as Anlegen carry on as if the
            ' write had run.
            MsgBox(ex.ToString())
        End Try
    End Sub

    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Off by default so lookups stay silent. Set it before calling Lesen or the Get helpers to
    ''' show hints to the user.
    ''' </summary>
    Public Property MitMeldungen As Boolean = False
    ''' <summary>
    ''' This is the device type that Lesen requires when searching by MonteurNummer. It has no
    ''' effect on lookups by Nummer.
    ''' </summary>
    Public Property IN_GeräteType As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Alle
End Class
