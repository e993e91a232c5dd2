' Resolves field values for customer-service Word print templates and runs the archiving that
' follows such a print. Each Get… function takes a record key and a field definition, reads one
' value from a KD or address table or record object, and returns it as a string. Most return ""
' for a non-positive or blank key, a blank definition or an unreadable value. Printer and template
' names come from the registry. KDELOProvider waits for the printed document to reach the archive
' postbox, then keywords and files it under the customer's register, so printing to
' Vorgabe_KDWordELODrucker has to come before DokumentArchivieren.
Imports Quatero.Adressen.Daten.Sätze
Imports Quatero.Adressen.Allgemein
Imports Quatero.Allgemein
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Kundendienst.Daten.Sätze

Imports Quatero.Basis.App
Imports Quatero.Basis.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.FormsCore

Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Allgemein
Imports Quatero.Artikel.Suchen
Imports Quatero.Dokumente.Allgemein

Imports Quatero.Kostenueberwachung.Allgemein


Partial Public Class KDDruckWordProvider

    ''' <summary>
    ''' Late-bound Word application object, kept in _WordApp so the class's other members can share
    ''' it.
    ''' </summary>
    Public Property WordApp As Object
        Get
            Return _WordApp
        End Get
        Set(value As Object)
            _WordApp = value
        End Set
    End Property

    ''' <summary>
    ''' Saved in the Main registry section under "WordDrucker"; reads give "" until a value has been
    ''' saved.
    ''' </summary>
    Private Property StandardWordDrucker As String
        Get
            Return RegistryStr.GetSetting(RegistrySection.Main, "WordDrucker", "")
        End Get
        Set(value As String)
            RegistryStr.SaveSetting(RegistrySection.Main, "WordDrucker", value)
        End Set
    End Property


    ''' <summary>
    ''' Read from the registry on every access, so a changed setting takes effect without a restart.
    ''' </summary>
    Public Shared ReadOnly Property ChecklistenWordVorlage As String
        Get
            Return RegistryStr.GetSetting(RegistrySection.KDPrint, "WordDoc_CheckListe")
        End Get
    End Property

    Public Shared ReadOnly Property IndividChecklistenWordVorlage As String
        Get
            Return RegistryStr.GetSetting(RegistrySection.KDPrint, "WordDoc_IndiCheckListe")
        End Get
    End Property

    ''' <summary>
    ''' Only definitions of the form "Z&lt;row&gt;_&lt;field&gt;" are resolved, e.g. "Z2_TEL" reads
    ''' the Telefon column of contact row 2 of the given address; anything not starting with "Z"
    ''' gives "".
    ''' </summary>
    Private Function GetKontakt(AdrNummer As Integer, FeldDefinition As String) As String
        If AdrNummer <= 0 OrElse UtilString.IsStringLeer(FeldDefinition) Then Return ""
        Dim ZeilenNr As Integer
        Dim FeldName As String
        If Left(FeldDefinition, 1) = "Z" Then ' Zeile N
            'Hier keine Prüfung der möglichden Feldnamen!
            Dim pos = InStr(1, FeldDefinition, "_")
            ' Takes the characters between "Z" and the underscore: for "Z12_Bez" pos is 4, so
            ' Mid(…, 2, 2) gives "12", which is converted implicitly to the Integer row.
            ZeilenNr = Mid(FeldDefinition, 2, pos - 2)
            FeldName = Mid(FeldDefinition, pos + 1)
        Else
            Return ""
        End If
        ' Aliases are matched case-insensitively and mapped onto exactly three column names; the
        ' SQL text below is only built with one of these fixed names.
        Select Case FeldName.ToUpper
            Case "BEZEICHNUNG", "BEZ"
                FeldName = "Bezeichnung"
            Case "TELEFON", "TEL"
                FeldName = "Telefon"
            Case "TYP"
                FeldName = "Typ"
            Case Else
                Return ""
        End Select
        ' The address group is fixed to 1 here; if no row matches, ExecuteScalar's empty result is
        ' turned into "" by NZ.
        Dim Cmd = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT TOP 1 " & FeldName & " FROM Telefon WHERE AdrGruppe=1" &
            " AND AdrNummer=@AdrNummer AND ZeilenNr=@ZeilenNr"
        Cmd.Parameters.AddWithValue("@AdrNummer", AdrNummer)
        Cmd.Parameters.AddWithValue("@ZeilenNr", ZeilenNr)
        Dim Result As String = ""
        Try
            Result = UtilString.NZ(Cmd.ExecuteScalar)
        Catch ex As Exception
            MsgBox("Feld '" & FeldName & "' ist kein gültiger Kontaktwert.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
        End Try
        ' The contact type is stored as a code; 1 to 5 become labels, and any other or empty value
        ' prints as "".
        If FeldName = "Typ" Then
            Select Case UtilInt.NZ(Result)
                Case 1
                    Result = "Telefon"
                Case 2
                    Result = "Mobil"
                Case 3
                    Result = "Fax"
                Case 4
                    Result = "E-Mail"
                Case 5
                    Result = "Hyperlink"
                Case Else
                    Result = ""
            End Select
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Loads the whole customer address record on every call; only the two field names below, in
    ''' any letter case, give a value.
    ''' </summary>
    Private Function GetAdrFeld(AdrNummer As Integer, FeldBezeichnung As String) As String
        If AdrNummer <= 0 OrElse UtilString.IsStringLeer(FeldBezeichnung) Then Return ""
        Dim oAdr As New Adresse(AdrNummer, AdrGruppe.Kunde)
        oAdr.Nachlesen()

        Select Case FeldBezeichnung.ToUpper
            Case "ErfassungsDatum".ToUpper
                Return UtilString.NZ(oAdr.Anlagedatum.ToShortDateString)
            Case "interneBemerkung".ToUpper
                Return UtilString.NZ(oAdr.InterneBemerkung)
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The field definition is used as a column name of KD_Vertraege; closing brackets are doubled
    ''' so the whole name stays one bracketed identifier, e.g. "A]B" becomes [A]]B].
    ''' </summary>
    Private Function GetVertrag(VertragsID As Integer, FeldDefinition As String) As String
        If VertragsID <= 0 OrElse UtilString.IsStringLeer(FeldDefinition) Then Return ""
        Dim Cmd = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT TOP 1 [" & FeldDefinition.Replace("]", "]]") & "] FROM KD_Vertraege WHERE VertragsID=@VertragsID "
        Cmd.Parameters.AddWithValue("@VertragsID", VertragsID)
        Dim Result As String = ""
        Try
            Result = UtilString.NZ(Cmd.ExecuteScalar)
        Catch ex As Exception
            MsgBox("Feld '" & FeldDefinition & "' ist kein gültiger Vertragswert.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' A definition is either a bare column such as "VK", read from the lowest row of the header,
    ''' or "Z&lt;row&gt;_&lt;column&gt;", e.g. "Z3_Menge" reads Menge of row 3.
    ''' </summary>
    Private Function GetPosition(PositionsID As Integer, FeldDefinition As String) As String
        If PositionsID <= 0 OrElse UtilString.IsStringLeer(FeldDefinition) Then Return ""
        Dim pos = InStr(1, FeldDefinition, "_")
        Dim oPed As String
        Dim ZeilenNr As Integer
        Dim Feldname As String
        Dim ZusatzSql As String = ""
        If pos > 0 Then
            oPed = Left(FeldDefinition, pos - 1)
            ' A prefix that is not "Z" plus digits adds no row filter, but the part after the
            ' underscore is still taken as the column, e.g. "X_Text" reads Text from the lowest
            ' row.
            If Left(oPed, 1) = "Z" Then
                Dim ZeilenNrStr As String = Mid(oPed, 2)
                If IsNumeric(ZeilenNrStr) Then
                    ZeilenNr = CInt(ZeilenNrStr)
                    ZusatzSql = " AND ZeilenNr=" & ZeilenNr
                End If
            End If
        End If
        ' With no underscore pos is 0, so Mid from position 1 returns the whole definition as the
        ' column name.
        Feldname = Mid(FeldDefinition, pos + 1)
        Dim Sql As String = "SELECT TOP 1 [" & Feldname.Replace("]", "]]") & "]"
        Sql = Sql & " FROM KD_Positionen"
        Sql = Sql & " WHERE KopfID=" & PositionsID & ZusatzSql
        ' Without a row filter this ordering makes TOP 1 return the lowest-numbered row.
        Sql = Sql & " ORDER BY ZeilenNr"
        Dim Cmd = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = Sql
        Dim Result As String = ""
        Try
            Result = UtilString.NZ(Cmd.ExecuteScalar)
        Catch ex As Exception
            MsgBox("Feld '" & FeldDefinition & "' ist kein gültiger Positionswert.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
        End Try
        ' An empty VK falls back to the article price of the position with the same row number (0
        ' if no row prefix was given). The result is then formatted with "n", and a zero, "0" or
        ' "0,00", is printed blank.
        If Feldname = "VK" Then
            If UtilString.IsStringLeer(Result) Then
                Dim oPos As New KDPosition
                oPos.KopfID = PositionsID
                oPos.ZeilenNr = ZeilenNr
                If oPos.Nachlesen Then
                    Result = GetArtikelVK(oPos)
                End If
            End If
            Result = Format(UtilDouble.NZ(Result), "n")
            If Result = "0" OrElse Result = "0,00" Then
                Result = ""
            End If
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Adds up VK × Menge over all positions of the header and uses the article price for a zero
    ''' VK, e.g. 10 × 2 plus 5 × 1 gives 25. With a factor of 0.19, MWST gives 4.75 and BRUTTO gives
    ''' 29.75.
    ''' </summary>
    Private Function GetPositionenSumme(PositionsID As Integer, FeldDefinition As String) As String
        If PositionsID <= 0 OrElse UtilString.IsStringLeer(FeldDefinition) Then Return ""

        Dim liPosCol As KDPositionCollection = KDPositionProvider.GetPositionen(PositionsID)
        If liPosCol Is Nothing Then Return ""

        Dim Summe As Double
        For Each oPos As KDPosition In liPosCol
            Dim VK As Double
            If oPos.VK = 0 Then
                VK = GetArtikelVK(oPos)
            Else
                VK = oPos.VK
            End If
            VK = VK * oPos.Menge
            Summe = Summe + VK
        Next

        Select Case FeldDefinition.ToUpper
            ' NETTO leaves the sum unchanged.
            Case "NETTO"
            Case "MWST"
                Summe = Summe * Basis.App.Globals.MwstVollFaktor
            Case "BRUTTO"
                Summe = Summe * (Basis.App.Globals.MwstVollFaktor + 1)
            ' The sum is built before the definition is checked, so an unknown definition still
            ' reads every position before showing the message and returning "".
            Case Else
                MsgBox("Feld '" & FeldDefinition & "' ist kein gültiger Positionssummenwert.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
                Return ""
        End Select

        Return Format(UtilDouble.NZ(Summe), "n")
    End Function

    ''' <summary>
    ''' Looks the article up by HKZ and order number and returns its Brutto price; a result whose
    ''' BestellNr differs from the position's counts as not found and gives 0.
    ''' </summary>
    Private Function GetArtikelVK(KdPos As KDPosition) As Double
        If KdPos Is Nothing Then Return 0
        '1. Artikel suchen
        Dim oArtSS As ArtikelSuchSatz = KDConnect.ArtikelSuchen(KdPos.HKZ, KdPos.BestellNummer)
        If oArtSS Is Nothing OrElse UtilString.NZ(oArtSS.BestellNr) <> KdPos.BestellNummer Then Return 0
        Return UtilDouble.NZ(oArtSS.Brutto)
    End Function

    ''' <summary>
    ''' FeldNr 1 to 12 selects the matching user-defined field of the customer's selection record,
    ''' loaded on every call; any other number gives "".
    ''' </summary>
    Private Function GetUserDef(AdrNummer As Integer, FeldNr As Integer) As String
        Dim oAdrSel As New AdrSelektion(AdrNummer, AdrGruppe.Kunde)
        oAdrSel.Nachlesen()

        Select Case FeldNr
            Case 1
                Return oAdrSel.Userdef1
            Case 2
                Return oAdrSel.Userdef2
            Case 3
                Return oAdrSel.Userdef3
            Case 4
                Return oAdrSel.Userdef4
            Case 5
                Return oAdrSel.Userdef5
            Case 6
                Return oAdrSel.Userdef6
            Case 7
                Return oAdrSel.Userdef7
            Case 8
                Return oAdrSel.Userdef8
            Case 9
                Return oAdrSel.Userdef9
            Case 10
                Return oAdrSel.Userdef10
            Case 11
                Return oAdrSel.Userdef11
            Case 12
                Return oAdrSel.Userdef12
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The small-job header is found by its Nummer string, and the requested column is
    ''' bracket-quoted like the contract and position lookups.
    ''' </summary>
    Private Function GetRegieFeld(RegieVorgangsNr As String, FeldDefinition As String) As String
        If UtilString.IsStringLeer(RegieVorgangsNr) OrElse UtilString.IsStringLeer(FeldDefinition) Then Return ""
        Dim Cmd = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT TOP 1 [" & FeldDefinition.Replace("]", "]]") & "] FROM KleinteilKopf WHERE Nummer=@Nummer "
        Cmd.Parameters.AddWithValue("@Nummer", RegieVorgangsNr)
        Dim Result As String = ""
        Try
            Result = UtilString.NZ(Cmd.ExecuteScalar)
        Catch ex As Exception
            MsgBox("Feld '" & FeldDefinition & "' ist kein gültiger Regiewert.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
        End Try
        Return Result
    End Function

End Class

Public Class KDELOProvider

    Private _ELO As quatero.elo.ELO

    Sub New()
        _ELO = New quatero.elo.ELO
    End Sub

    Public Function ELOStarten(nWindowState As quatero.elo.ELO.WindowState) As Boolean
        If _ELO Is Nothing Then Return False
        Return _ELO.Starten(nWindowState)
    End Function

    ''' <summary>
    ''' The postbox is polled once a second and left as soon as it reports entries. trys is raised
    ''' after each pause and the loop runs while it is at most 10, so it waits at most 11 seconds.
    ''' </summary>
    Public Function DokumentArchivieren(AdrNummer As Integer, Art As String) As Boolean
        If Me._ELO Is Nothing Then Return False

        Dim trys As Integer = 0
        Do
            Dim PBCount As Integer = Me._ELO.ELOObject.UpdatePostbox
            If PBCount > 0 Then Exit Do
            Threading.Thread.Sleep(1000)
            trys = trys + 1
        Loop While trys <= 10

        ' False is passed here, where IsPostboxLeerMitMeldung passes True; this method shows its
        ' own message and stops when nothing arrived.
        If Me._ELO.IsPostboxLeer(False) Then
            MsgBox("Das Dokument wurd nicht in die Postbox gedruckt." &
                   vbNewLine & "Archivierung abgebrochen.", MsgBoxStyle.Exclamation, "Kundendienst")
            Return False
        End If

        Dim oAdr As New Adresse(AdrNummer, AdrGruppe.Kunde)
        oAdr.Nachlesen()
        Dim oReg As quatero.elo.ELO.ELOKundenRegisterType

        ' The register found for the customer number and names supplies the document name for
        ' keywording and the register for filing; keywording is done before filing.
        oReg = Me._ELO.GetRigisterZuKunde(oAdr.Nummer, oAdr.Name1, oAdr.Name2, oAdr.SuchName)

        Me._ELO.Verschlagworten_EvrovanWord(oReg.DocumentName, "", Art, oAdr.Nummer, "", False, "", "")
        Me._ELO.Ablegen_EvrovanWord(oReg.Register, "")
        Return True
    End Function

    Public ReadOnly Property IsPostboxLeerMitMeldung As Boolean
        Get
            If _ELO Is Nothing Then Return False
            Return _ELO.IsPostboxLeer(True)
        End Get
    End Property

    ''' <summary>
    ''' Returns True, meaning the user is asked, when the archive object or its defaults are missing
    ''' or when ArchivOption is 0.
    ''' </summary>
    Public ReadOnly Property Vorgabe_ArchivierenFrageStellen As Boolean
        Get
            If _ELO Is Nothing OrElse _ELO.ELOVorgaben Is Nothing Then Return True
            Return _ELO.ELOVorgaben.ArchivOption = 0
        End Get
    End Property

    ''' <summary>
    ''' If no archive printer is set, the user is warned and the customer-service "Drucken" settings
    ''' are opened, then the setting is read again; it can still be "" if none was chosen.
    ''' </summary>
    Public ReadOnly Property Vorgabe_KDWordELODrucker As String
        Get
            Dim Result = RegistryStr.GetSetting(RegistrySection.KDPrint, "KDWordDruckELODrucker", "")
            If UtilString.IsStringLeer(Result) Then
                MsgBox("Sie haben keinen ELO Archivierungsrucker ausgewählt." &
                       vbNewLine & "Bitte auswählen!", MsgBoxStyle.Exclamation, "Kundendienst Archivierung")
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.KundenDienst, "Drucken", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                Result = RegistryStr.GetSetting(RegistrySection.KDPrint, "KDWordDruckELODrucker", "")
            End If
            Return Result
        End Get
    End Property

End Class
