' Holds the technician identity and the send settings for one order (Vorgang), and passes export
' and sending on to EvrovanWarenKorb.AuftragsDaten. The constructor fills in defaults, takes
' Standort from the global settings and then calls MonteurLesen, so MonteurNummer is set before
' any export or send. Callers then set Vorgang and, if needed, the signature, signer, PDF and
' email properties before calling VorgangExportieren or VorgangDirektSenden. Export and send both
' build the basket with AuftragsTyp.Buero whatever Standort is, and both report the outcome in a
' message box.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten
Imports Quatero.RegieDaten.RegieAuftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.WebService.TelbeNia.NotebookAbgleich

Public Class Allgemein

    Public Property MonteurName As String
    Public Property MonteurNummer As Integer
    Public Property Standort As AuftragsTyp
    Public Property EvrovanCloud As Boolean

    Public Property Vorgang As String
    Public Property Unterschrift As Byte()
    Public Property Unterzeichner As String
    Public Property PDF As Byte()

    Public Property EmailAnKundenSenden As Boolean
    Public Property EmailEmpfänger As String

    ''' <summary>
    ''' On a notebook, looks up the logged-in user's RessourceID, then AngestelltenNr in
    ''' pm_Ressourcen, then Name1 in Adressen with Gruppe 4. It returns False after a message when
    ''' the user or the employee number is missing. On any other site it sets the fixed technician 1
    ''' and "Buero" and returns False, because the result is only assigned in the notebook branch.
    ''' </summary>
    Public Function MonteurLesen() As Boolean

        If Standort = AuftragsTyp.Notebook Then
            MonteurLesen = True
            Dim BenutzerID As Long = UtilInt.NZ(ZugriffRecht.GetCurrentUserID(), 0)
            MonteurName = ""
            ' In debug runs with no logged-in user (ID 0), the highest RessourceID in
            ' pm_Ressourcen is used, so a test machine still gets a technician.
            If App.IsDebug = True Then
                If BenutzerID = 0 Then
                    BenutzerID = UtilInt.NZ(RegieDaten.RegieAuftrag.SqlConnector.DMax("RessourceID", "pm_Ressourcen", ""), 0)
                End If
            End If
            If BenutzerID <> 0 Then
                MonteurNummer = UtilInt.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("AngestelltenNr", "pm_Ressourcen", "RessourceID=" & Val(BenutzerID)), 0)
                ' NZ turns a missing row into 0, so 0 here means no address number is linked to
                ' the user; MonteurName then stays "".
                If MonteurNummer <> 0 Then
                    MonteurName = UtilString.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Nummer=" & MonteurNummer & " AND Gruppe=" & 4))
                Else
                    EvrovanMsgBox.Show("Dem angemeldeten Benutzer wurde keine Adresse zugeordnet. Diese Zuordnung nehmen Sie in der Benutzerverwaltung vor.", EvrovanMsgBoxStyle.PictureExclamation)
                    MonteurLesen = False
                End If
            Else
                EvrovanMsgBox.Show("Benutzer konnte nicht gefunden werden", EvrovanMsgBoxStyle.ButtonOKOnly)
                MonteurLesen = False
            End If
        Else
            MonteurNummer = 1
            MonteurName = "Buero"
        End If
    End Function

    ''' <summary>
    ''' Exports the order named in Vorgang. The message and the return value both come from
    ''' VorgangExportieren.
    ''' </summary>
    Private Function ExportStarten() As Boolean
        Dim tmpWarenkorbAbgleich As New EvrovanWarenKorb(MonteurNummer, AuftragsTyp.Buero)
        Dim tmpAuftragsDaten As New EvrovanWarenKorb.AuftragsDaten(tmpWarenkorbAbgleich)

        If tmpAuftragsDaten.VorgangExportieren(Vorgang) Then
            EvrovanMsgBox.Show("Der Auftrag wurde erfolgreich exportiert",
                            EvrovanMsgBoxStyle.PictureInformation)
            Return True
        Else
            EvrovanMsgBox.Show("Der Auftrag konnte nicht exportiert werden.",
                            EvrovanMsgBoxStyle.PictureExclamation)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds the same basket as the export and asks it to send the outbox to the office.
    ''' </summary>
    Public Function PostausgangSendenSarten() As Boolean
        Dim tmpWarenkorbAbgleich As New EvrovanWarenKorb(MonteurNummer, AuftragsTyp.Buero)
        Dim tmpAuftragsDaten As New EvrovanWarenKorb.AuftragsDaten(tmpWarenkorbAbgleich)
        If tmpAuftragsDaten.PostausgangInsBüroSenden() Then

        End If
    End Function

    ''' <summary>
    ''' Selects this order's rows from the local basket and sends them together with the signature,
    ''' signer, PDF and email settings. An empty FürTerminNr is what the parameterless
    ''' VorgangDirektSenden passes.
    ''' </summary>
    Private Function SendenStarten(FürTerminNr As String) As Boolean

        Dim tmpWarenkorbAbgleich As New EvrovanWarenKorb(MonteurNummer, EvrovanCloud, AuftragsTyp.Buero)
        tmpWarenkorbAbgleich.PositionenFuerTerminNr = FürTerminNr

        Dim TmpSQL As String
        Dim tmpRegAuftrag As New Quatero.RegieDaten.RegieAuftrag
        Dim tmpLDT As SqlConnectResult
        ' Single quotes are doubled for SQL, so the Vorgang A'1 becomes Vorgang='A''1'. ProgID
        ' limits the rows to the current program.
        TmpSQL = "Vorgang='" & Replace(Vorgang, "'", "''") & "' AND ProgID='" & Quatero.RegieDaten.AllgemeineFunktionen.GetProgId() & "'"

        If Standort = AuftragsTyp.Notebook Then
            ' A notebook holds only rows for its own device, so the configured device number is
            ' added to the filter unquoted, as a number.
            TmpSQL = TmpSQL & " AND GeräteNummer=" & VorgabenVerwalten.globalVorgaben.ABA_GeräteNummer
        End If

        RegieDaten.AllgemeineFunktionen.LogSchreiben(TmpSQL, ProgLog.Wichtigkeit.unkritisch)

        tmpLDT = AllgemeineFunktionen.FormularFunktionen.GetRegieWarenkorbLokalSqlResult(TmpSQL, True, EvrovanCloud)

        Dim tmpAuftragsDaten As New EvrovanWarenKorb.AuftragsDaten(tmpWarenkorbAbgleich)
        tmpAuftragsDaten.Unterschrift = Unterschrift
        ' NZ turns a Nothing signer or recipient into "" and a Nothing flag into False before they
        ' reach the basket.
        tmpAuftragsDaten.Unterzeichner = UtilString.NZ(Unterzeichner)
        tmpAuftragsDaten.PDF = PDF
        tmpAuftragsDaten.EmailEmpfänger = UtilString.NZ(EmailEmpfänger)
        tmpAuftragsDaten.EmailAnKundenSenden = UtilBool.NZ(EmailAnKundenSenden)

        If tmpAuftragsDaten.SendeSelektierteAufträge(tmpLDT.DataTable) Then
            EvrovanMsgBox.Show("Der Auftrag wurde erfolgreich verarbeitet",
                            EvrovanMsgBoxStyle.PictureInformation)
            Return True
        Else
            EvrovanMsgBox.Show("Der Auftrag konnte nicht verarbeitet werden. Bitte prüfen Sie, ob dem ausgewählten Monteur ein mobiles Gerät zugeordnet wurde",
                            EvrovanMsgBoxStyle.PictureExclamation)
            Return False
        End If

    End Function

    Public Function VorgangExportieren() As Boolean
        Return ExportStarten()
    End Function

    Public Function VorgangDirektSenden() As Boolean
        Return SendenStarten("")
    End Function

    Public Function VorgangDirektSenden(FürTerminNr As String) As Boolean
        Return SendenStarten(FürTerminNr)
    End Function

    ''' <summary>
    ''' Standort must be set before MonteurLesen runs, because MonteurLesen branches on it.
    ''' </summary>
    Public Sub New()
        Standort = VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort
        EvrovanCloud = False
        Vorgang = ""
        Unterschrift = Nothing
        Unterzeichner = ""
        PDF = Nothing
        EmailAnKundenSenden = False
        EmailEmpfänger = ""
        MonteurLesen()
    End Sub

End Class
