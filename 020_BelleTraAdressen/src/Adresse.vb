' Extends the shared address type with navigation, printing, statistics, copying, and renumbering
' or merging of one address record in a SQL Server database. Navigation and statistics each run a
' few queries through AdrConnect.SqlConnector, keyed on this object's Gruppe and Nummer, and
' reload fields with Nachlesen when a sort key is still empty. Copying first takes a snapshot of
' the source's key, then assigns a new number, then copies database rows and the document folder.
' Renumbering and merging (NummerÄndern) repoint a fixed list of referencing tables from the old
' key to the new one, on the main database or on each active branch database through
' NummerÄndernEineFiliale. A merge then fills empty fields of the target from the source and
' deletes the source, and the KD_ helpers merge the two addresses' nodes in KD_Baum.
Option Explicit On
Option Strict Off

Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Forms
Imports Quatero.Basis.App
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports BelleTra.Adressen.Allgemein.Controls
Imports lorreZo
Imports System.IO
Imports Microsoft.Office.Interop

''' <summary>
''' Fields and members used here but not declared here (m_Nummer, m_Gruppe, m_BLZ, Nachlesen,
''' Löschen, LöschenInFiliale, GetDokumentenPfad, SetNeueNummer) serve as the record's key, its
''' stored fields and its document folder.
''' </summary>
Public Class Adresse

    Inherits BelleTra.Adressen.Allgemein.Adresse

    ''' <summary>
    ''' Values of the Typ column in KD_Baum for the node kinds that KD_AdrNummerZusammenführen looks
    ''' up: the address node itself and its measurement, due-date, position and hyperlink children.
    ''' </summary>
    Private Const KD_OBJECTTYP_ADRESSE As Integer = 1
    Private Const KD_OBJECTTYP_MESSWERTE As Integer = 3
    Private Const KD_OBJECTTYP_FAELLIGKEITEN As Integer = 4
    Private Const KD_OBJECTTYP_POSITIONEN As Integer = 6
    Private Const KD_OBJECTTYP_HYPERLINKS As Integer = 7

#Region "  Konstruktoren     "

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only stores number and group and loads no fields, so code that needs names or bank data must
    ''' call Nachlesen first, as the navigation and merge code below does.
    ''' </summary>
    Public Sub New(ByVal Nummer As Integer, ByVal Gruppe As AdrGruppe)
        m_Nummer = Nummer
        m_Gruppe = Gruppe
    End Sub
#End Region

#Region " GetNextAdresse / GetPreviousAdresse  "

    ''' <summary>
    ''' Returns a new Adresse in the same group that follows this one in the order chosen by the
    ''' AdrSucheBaumSort setting. When the current record is the last, it wraps to the lowest number
    ''' of the group. Only Nummer and Gruppe are set on the result.
    ''' </summary>
    Public Function GetNextAdresse() As Adresse

        Dim nRetVal As New Adresse

        ' 0 orders by number, 1 by SuchName then number, 2 by Name1 then number; any other value
        ' runs no branch query.
        Select Case VorgabeInt.GetVorgabewert("AdrSucheBaumSort", 0)
            Case 0 'GetNextAdresse

                ' Min over all higher numbers gives the immediate successor; when no row
                ' qualifies, the wrap-around lookup below decides.
                nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("SELECT Min(Nummer) As Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " AND Nummer > " & Me.Nummer, False))

            Case 1  'GetNextAdresseSuchName

                ' The sort key is compared in SQL against this object's value, so an object built
                ' only from number and group is reloaded first; otherwise the comparison would
                ' start from an empty key.
                If UtilString.IsStringLeer(SuchName) Then
                    Nachlesen()
                End If

                ' The key is the name text with the number appended as text, which makes equal
                ' names distinct. It is compared as a string, so for name MEIER the entry with
                ' number 12 (key MEIER12) comes before number 3 (MEIER3). Single quotes in the
                ' name are doubled to keep the literal intact, and TOP 1 in ascending order yields
                ' the next larger key.
                nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " AND SuchName + CONVERT(nvarchar, Nummer) > '" & Replace(SuchName, "'", "''") & Me.Nummer & "' ORDER BY SuchName + Convert(nvarchar, Nummer) ASC ", False))

            Case 2 'GetNextAdresse_Name1

                If UtilString.IsStringLeer(Name1) Then
                    Nachlesen()
                End If

                ' Same scheme as the SuchName mode but keyed on Name1; an apostrophe in Name1 is
                ' doubled inside the literal.
                nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " AND Name1 + Convert(nvarchar, Nummer)> '" & Replace(Me.Name1, "'", "''") & Me.Nummer & "' ORDER BY Name1 + Convert(nvarchar, Nummer) ASC ", False))

        End Select

        ' The group is copied whatever branch ran, so the fallback query and the caller stay
        ' within the same group.
        nRetVal.Gruppe = Me.Gruppe

        ' Wrap-around: past the last record, navigation continues at the lowest Nummer of the
        ' group, even in the name-sorted modes.
        If nRetVal.Nummer <= 0 Then 'keine Adresse gefunden dann gehe zur ersten 

            nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("Select TOP 1 Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " ORDER BY Nummer ASC", False))

        End If

        Return nRetVal

    End Function

    ''' <summary>
    ''' Prints or previews an existing receipt from KassenBelege; nothing happens for BelegNr 0 or
    ''' below. BelegArt and KassenNr are read with two separate lookups on the same receipt number.
    ''' </summary>
    Public Sub KassenBelegDrucken(ByVal BelegNr As Integer)

        If BelegNr > 0 Then
            Dim BelegArt As Integer = CInt(SQLConnect.DLookUp("BelegArt", "KassenBelege", "BelegNr=" & BelegNr))
            ' The print engine is told to mark the output as a reprint only when the stored
            ' BelegArt is 3.
            Dim Nachdruck As Boolean = (BelegArt = 3)
            Dim KassenNr As Integer = CInt(SQLConnect.DLookUp("KassenNr", "KassenBelege", "BelegNr=" & BelegNr))

            Dim VorschauAnzeigen As Boolean = False
            ' Yes shows a preview and No prints directly. Any other answer, the third button or
            ' closing the box, leaves before the print engine is created.
            Select Case EvrovanMsgBox.Show("Soll der Kassenbeleg als Vorschau angezeigt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Vorschau anzeigen", "Kassenbeleg drucken", "Beleg nachdrucken")
                Case EvrovanMsgBoxResult.EvrovanYes
                    VorschauAnzeigen = True
                Case EvrovanMsgBoxResult.EvrovanNo
                    VorschauAnzeigen = False
                Case Else
                    Exit Sub
            End Select

            ' The print engine object comes from a factory call rather than New;
            ' AusgabeKassenbeleg receives register number, receipt number and both flags.
            Dim FormAusdrucke As FormAusdrucke = FormAusdrucke.getDruckengineObject()
            FormAusdrucke.AusgabeKassenbeleg(KassenNr, BelegNr, VorschauAnzeigen, Nachdruck)

        End If

    End Sub

    ''' <summary>
    ''' Opens the process VorgangNr either through the .NET invoicing interop, when
    ''' GlobalVar.DotNetAKtiv_Rechnung is set, or through procedures of the running Access
    ''' application. If neither path applies, the call does nothing.
    ''' </summary>
    Public Sub RechnungÖffnen(ByVal VorgangNr As String)

        If GlobalVar.DotNetAKtiv_Rechnung Then

            ' init must run with the company registry key before OpenFakturaProgramFromForms. The
            ' process number is passed on without the empty check of the Access path.
            Dim nFakturaInterop As New Faktura.Access.InteropStart
            nFakturaInterop.init(RegistryStr.RegistryFirma)
            nFakturaInterop.OpenFakturaProgramFromForms(VorgangNr)

        Else

            If AdrConnect.isAccessAktiv() Then

                Try
                    If Not VorgangNr = "" Then
                        ' ActivateAccess runs before KleinteileBearbeiten. A failure of either
                        ' call is caught and reported by one generic message without details.
                        AccessApplication.Run("ActivateAccess")
                        AccessApplication.Run("KleinteileBearbeiten", VorgangNr)
                    Else
                        EvrovanMsgBox.Show("Kein Vorgang ausgewählt, Rechnung kann nicht geöffnet werden.")
                    End If
                Catch ex As Exception
                    EvrovanMsgBox.Show("Fehler beim Öffnen der Rechnung.")
                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sums a column over the selected rows of a grid and returns it as a currency string with two
    ''' decimals. Without FeldMenge, the Feld values are added up. With FeldMenge, each row
    ''' contributes Feld times each non-empty quantity column (up to three), so Feld acts as a unit
    ''' price. Any exception, such as an unknown column name, yields the formatted zero.
    ''' </summary>
    Public Shared Function GridSelektierteZeilenSummieren(ByVal grd As EvrovanDataGridView, ByVal Feld As String, Optional ByVal FeldMenge As String = "", Optional ByVal FeldMenge2 As String = "", Optional ByVal FeldMenge3 As String = "") As String

        Try
            ' Initialised from the number 0, which Option Strict Off converts to the string "0";
            ' it is overwritten before return.
            Dim nRetVal As String = 0

            Dim Summe As Double = 0

            For Each nDGV_Zeile As DataGridViewRow In grd.SelectedRows
                If UtilString.IsStringLeer(FeldMenge) Then
                    Summe = Summe + UtilDouble.NZ(nDGV_Zeile.Cells(Feld).Value, 0)
                Else
                    ' Example: price 2.50, FeldMenge 3, FeldMenge2 1 and FeldMenge3 empty gives
                    ' 2.50*3 + 2.50*1 = 10.00 for that row. A row whose quantity cells are all
                    ' empty adds nothing.
                    If Not UtilDouble.NumLeer(nDGV_Zeile.Cells(FeldMenge).Value) Then Summe += UtilDouble.NZ(nDGV_Zeile.Cells(Feld).Value) * UtilDouble.NZ(nDGV_Zeile.Cells(FeldMenge).Value, 0)
                    If Not UtilString.IsStringLeer(FeldMenge2) Then
                        If Not UtilDouble.NumLeer(nDGV_Zeile.Cells(FeldMenge2).Value) Then Summe += UtilDouble.NZ(nDGV_Zeile.Cells(Feld).Value) * UtilDouble.NZ(nDGV_Zeile.Cells(FeldMenge2).Value, 0)
                    End If
                    If Not UtilString.IsStringLeer(FeldMenge3) Then
                        If Not UtilDouble.NumLeer(nDGV_Zeile.Cells(FeldMenge3).Value) Then Summe += UtilDouble.NZ(nDGV_Zeile.Cells(Feld).Value) * UtilDouble.NZ(nDGV_Zeile.Cells(FeldMenge3).Value, 0)
                    End If
                End If
            Next

            ' FormatCurrency uses the current culture's currency symbol and separators, so the
            ' string is meant for display rather than for parsing back.
            nRetVal = FormatCurrency(Summe, 2)

            Return nRetVal

        Catch ex As Exception
            ' A failure returns the same formatted zero as an empty selection, so callers cannot
            ' tell the two apart.
            Return FormatCurrency(0, 2)
        End Try


    End Function

    ''' <summary>
    ''' Mirror of GetNextAdresse: returns the preceding address in the configured order and wraps to
    ''' the highest number of the group before the first record.
    ''' </summary>
    Public Function GetPreviousAdresse() As Adresse

        Dim nRetVal As New Adresse

        Select Case VorgabeInt.GetVorgabewert("AdrSucheBaumSort", 0)

            Case 0 'GetPreviousAdresse

                ' Max over all lower numbers gives the immediate predecessor.
                nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("SELECT Max(Nummer) As Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " AND Nummer < " & Me.Nummer, False))

            Case 1 'GetPreviousAdresseSuchName

                If UtilString.IsStringLeer(SuchName) Then
                    Nachlesen()
                End If

                ' For integers, ltrim(str(Nummer)) gives the same text as CONVERT(nvarchar,
                ' Nummer) in GetNextAdresse, because ltrim strips the padding that str adds. Both
                ' directions therefore walk the same key sequence. Descending order with TOP 1
                ' picks the largest key below the current one.
                nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " AND SuchName + ltrim(str(Nummer)) < '" & SuchName.Replace("'", "''") & Me.Nummer & "' ORDER BY SuchName + ltrim(str(Nummer)) DESC ", False))

            Case 2 'GetPreviousAdresse_Name1

                If UtilString.IsStringLeer(Name1) Then
                    Nachlesen()
                End If

                nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("SELECT TOP 1 Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " AND Name1 + ltrim(str(Nummer)) < '" & Replace(Me.Name1, "'", "''") & Me.Nummer & "' ORDER BY Name1 + ltrim(str(Nummer)) DESC ", False))

        End Select

        nRetVal.Gruppe = Me.Gruppe

        ' Wrap-around in reverse: before the first record, navigation continues at the highest
        ' Nummer of the group.
        If nRetVal.Nummer <= 0 Then 'keine Adresse gefunden dann gehe zur letzten 

            nRetVal.Nummer = UtilInt.NZ(AdrConnect.SqlConnector.GetOneValue("Select TOP 1 Nummer FROM Adressen WHERE Gruppe=" & Me.Gruppe & " ORDER BY Nummer DESC", False))

        End If

        Return nRetVal

    End Function

    ''' <summary>
    ''' Collects turnover figures for this address from AdressenStatistikView into one
    ''' AdrStatistikSummen. The first query groups by IstEigen and fills either the own or the
    ''' foreign set of totals. The second query covers own entries only and derives the yearly
    ''' average turnover and the mean dunning level. Fields that no row fills keep the values a new
    ''' AdrStatistikSummen has.
    ''' </summary>
    Public Function GetAdrStatistikSummen() As AdrStatistikSummen

        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand

        ' Optional lower date bound, read from the settings as text with 01.01.1900 passed as the
        ' default.
        Dim tmpdat As Date = UtilDate.NZ(VorgabeStr.GetVorgabewert("AdressenStatistikAbDatum ", "01.01.1900"))

        ' The timeout is 180 seconds instead of the ADO.NET default of 30, giving the aggregation
        ' over the view more time.
        cmd.CommandTimeout = 180
        cmd.CommandText = "SELECT IstEigen, Sum(Netto) AS NettoSumme, Sum(Brutto) AS BruttoSumme, Sum(Offen) AS OffenSumme, " _
            & " Sum(FälligBetrag) AS FälligSumme, Count(Netto) AS Anzahl " _
            & " FROM AdressenStatistikView " _
            & " WHERE AdrGruppe=@Gruppe " _
            & " AND AdrNummer=@Nummer "
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Gruppe", Me.Gruppe)
        cmd.Parameters.AddWithValue("@Nummer", Me.Nummer)

        ' The date filter and its parameter are appended only when the setting does not resolve to
        ' 30.12.1899. GROUP BY must be appended after this step so that the optional AND lands
        ' inside the WHERE clause.
        If Not tmpdat = New DateTime(1899, 12, 30) Then
            cmd.CommandText = cmd.CommandText & " AND Datum >= @Datum "
            cmd.Parameters.AddWithValue("@Datum", tmpdat)
        End If

        cmd.CommandText = cmd.CommandText & " GROUP BY IstEigen"

        Dim nAdrStatistikSummen As New AdrStatistikSummen

        Dim res As DataTable = AdrConnect.SqlConnector.GetData(cmd, False)

        ' Each grouped row belongs to one IstEigen value: a true value fills the Eigen totals, any
        ' other value the Fremd totals.
        For Each rw As DataRow In res.Rows
            'istEigen
            If (UtilBool.NZ(rw.Item("IstEigen"))) Then
                nAdrStatistikSummen.SummeNettoEigen = UtilDouble.NZ(rw.Item("NettoSumme"))
                nAdrStatistikSummen.SummeBruttoEigen = UtilDouble.NZ(rw.Item("BruttoSumme"))
                nAdrStatistikSummen.SummeOffenEigen = UtilDouble.NZ(rw.Item("OffenSumme"))
                nAdrStatistikSummen.SummeFälligEigen = UtilDouble.NZ(rw.Item("FälligSumme"))
                nAdrStatistikSummen.AnzahlEigen = UtilInt.NZ(rw.Item("Anzahl"))
                'istFremd
            Else
                nAdrStatistikSummen.SummeNettoFremd = UtilDouble.NZ(rw.Item("NettoSumme"))
                nAdrStatistikSummen.SummeBruttoFremd = UtilDouble.NZ(rw.Item("BruttoSumme"))
                nAdrStatistikSummen.SummeOffenFremd = UtilDouble.NZ(rw.Item("OffenSumme"))
                nAdrStatistikSummen.SummeFälligFremd = UtilDouble.NZ(rw.Item("FälligSumme"))
                nAdrStatistikSummen.AnzahlFremd = UtilInt.NZ(rw.Item("Anzahl"))
            End If
        Next

        ' The command is reused with freshly cleared parameters. This query covers own entries
        ' only and ignores the date bound, so the yearly figure spans all own history. Mahnstufe
        ' is converted to float because SQL Server averages an integer column as an integer.
        cmd.CommandText = "SELECT Sum(Netto) AS NettoSumme, Min(Datum) AS MinvonDatum, Avg(Convert(float,Mahnstufe)) AS MittelwertvonMahnstufe FROM AdressenStatistikView  WHERE AdrGruppe=@Gruppe AND AdrNummer=@Nummer AND istEigen=1"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Gruppe", Me.Gruppe)
        cmd.Parameters.AddWithValue("@Nummer", Me.Nummer)

        res = AdrConnect.SqlConnector.GetData(cmd, False)
        If res.Rows.Count > 0 Then
            ' An aggregate over no rows still returns one row of NULLs, so a NULL minimum date
            ' means there are no own entries; the yearly values then keep their defaults.
            If Not IsDBNull(res.Rows(0).Item("MinvonDatum")) Then
                ' DateDiff with "yyyy" counts the calendar-year boundaries crossed, and one is
                ' added for the current year: a first entry three calendar years back gives 3 + 1
                ' = 4 years.
                Dim UmsatzJahreF As Double = DateDiff("yyyy", UtilDate.NZ(res.Rows(0).Item("MinvonDatum")), Now()) + 1
                ' The guard replaces a zero year count with 1. Example: a net total of 10,000 over
                ' 4 years gives 2,500. Assigning the Double quotient to a Long rounds it to a
                ' whole amount.
                Dim UmsatzJahreL As Long = UtilDouble.NZ(res.Rows(0).Item("NettoSumme")) / IIf(UmsatzJahreF = 0, 1, UmsatzJahreF)
                nAdrStatistikSummen.UmsatzJahre = UmsatzJahreF
                nAdrStatistikSummen.DGV_JahresUmsatz = UmsatzJahreL
                nAdrStatistikSummen.DGV_Mahnstufe = UtilDouble.NZ(res.Rows(0).Item("MittelwertvonMahnstufe"))
            End If
        End If

        Return nAdrStatistikSummen

    End Function

    ''' <summary>
    ''' Runs the quick print chosen by Adressen_SchnelldruckListenArt for this address: 1 starts a
    ''' Word serial letter, 2 prints one of the print-engine lists, 3 only shows a notice and opens
    ''' the print settings. Returns True whatever branch ran.
    ''' </summary>
    Public Function SchnellDrucken() As Boolean

        Select Case VorgabeInt.GetVorgabewert("Adressen_SchnelldruckListenArt", 2)

            ' Mode 3 is refused. The user is told to switch to the Word list, and the settings
            ' page Adressen/Drucken opens so the mode can be changed at once.
            Case 3
                MsgBox("Wordapp-Drucken ist im aktuellem Programm nicht möglich. " & vbCrLf &
                       "Sellen Sie Word auf Liste um.", MsgBoxStyle.Exclamation, "Hinweis")
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Adressen, "Drucken")

            Case 1 'Word-Serienbrief

                ' The template name is handed over through a shared property of
                ' AdrStapelSerienbrief before the batch dialog opens; AdrMain is created for this
                ' address's group and receives this object.
                AdrStapelSerienbrief.UserVorlageText = VorgabeStr.GetVorgabewert("Adressen_SchnelldruckListenName")
                Dim m As AdrMain = AdrMain.Create(Me.m_Gruppe)
                m.OpenStapelverarbeitungSerienbrief(Me)

            Case 2 'Druckengine-Listen
                ' The same setting name, Adressen_SchnelldruckListenName, is read here as a number
                ' (the list kind) and in mode 1 as text (the template name).
                Dim AdrListenArt As Integer = VorgabeInt.GetVorgabewert("Adressen_SchnelldruckListenName", 2)
                ' List kinds outside 1 to 5 fall back to 2, the data sheet.
                If AdrListenArt > 5 OrElse AdrListenArt < 1 Then AdrListenArt = 2
                Dim nVorlage As Integer = VorgabeInt.GetVorgabewert("AdrSchnellDruckVorlage", 1)

                ' The printed lists use the address's fields, so the record is reloaded from the
                ' database first.
                Nachlesen()

                Dim AdrDruck As New AdrDrucken

                Select Case AdrListenArt
                    Case 1 'Telefonliste

                        ' Every list call passes this address, True, and the template number from
                        ' AdrSchnellDruckVorlage (default 1). The data sheet and the notice list
                        ' each add one flag from the settings, both off by default.
                        AdrDruck.Drucken_TelefonListe(Me, True, nVorlage)

                    Case 2 'Adressliste
                        AdrDruck.Drucken_Datenblatt(Me, True, nVorlage, VorgabeBool.GetVorgabewert("Adressen_SchnelldrkAusstattDruck", False))

                    Case 3 'Kurzliste
                        AdrDruck.Drucken_KurzListe(Me, True, nVorlage)

                    Case 4 'NotizListe
                        AdrDruck.Drucken_NotizListe(Me, True, nVorlage, wiedervorlage:=VorgabeBool.GetVorgabewert("Adressen_SchnelldrkWiedervorlage", False))

                End Select

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Directory.CreateDirectory creates any missing parent folders and does nothing when the
    ''' folder already exists, so this can be called repeatedly.
    ''' </summary>
    Public Sub CreateDokumentenPfad()

        Directory.CreateDirectory(GetDokumentenPfad())

    End Sub

    ''' <summary>
    ''' Duplicates this address under a new number. With nDetailsKopierenMeldung the user picks the
    ''' copy options in a dialog and may cancel, which returns False; otherwise the locally stored
    ''' default options are loaded. Also returns False when no new number can be assigned. The
    ''' result of copying documents does not affect the return value.
    ''' </summary>
    Public Function Kopieren(Optional ByVal nDetailsKopierenMeldung As Boolean = False) As Boolean

        ' Snapshot of the source's number and group, taken before SetNeueNummer runs on Me, so the
        ' source record can still be addressed afterwards for copying rows and documents.
        Dim AdrToCopy As New Adresse(Me.Nummer, Me.Gruppe)

        Dim NewNrOption As AdrKopieAuswahlOption

        If nDetailsKopierenMeldung Then
            Dim nFrmAutswahl As New AdrKopieAuswahl(m_Gruppe)
            If nFrmAutswahl.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
            NewNrOption = nFrmAutswahl.AuswahlOption
        Else
            NewNrOption = New AdrKopieAuswahlOption(m_Gruppe)
            NewNrOption.LoadLocalDefaultOptionen()
        End If

        ' Must run before AdresseKopieren, which receives the source number from the snapshot and
        ' Me as the target.
        If Not SetNeueNummer() Then
            MsgBox("Fehlerhafte Gruppe. Kopieren wird beendet.", MsgBoxStyle.Critical)
            Return False
        End If

        AdrConnect.AdresseKopieren(AdrToCopy.Nummer, Me, NewNrOption)

        ' Documents are copied only when the chosen options ask for it; KopierenDokumente shows
        ' its own errors.
        If NewNrOption.CopyAdrDokumente Then
            KopierenDokumente(AdrToCopy, Me)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies the source address's document folder into the target's folder. When the source folder
    ''' is missing or empty, nothing happens and an existing target folder stays untouched. Any IO
    ''' failure is shown, and the method then returns False.
    ''' </summary>
    Private Function KopierenDokumente(ByVal nAdrToCopy As Adresse, ByVal nAdrNeu As Adresse) As Boolean

        Try
            Dim AdrDokumentenPfadNew As String = nAdrNeu.GetDokumentenPfad()

            Dim AdrDokumentenPfadToCopy As String = nAdrToCopy.GetDokumentenPfad()

            If Directory.Exists(AdrDokumentenPfadToCopy) Then
                If Directory.GetFileSystemEntries(AdrDokumentenPfadToCopy).Length > 0 Then
                    'Oldpath existiert und enthält einträge
                    'if new path exists delete it

                    If Directory.Exists(AdrDokumentenPfadNew) Then
                        ' An existing target folder is removed with all its contents first, so the
                        ' result is an exact copy of the source rather than a mix of both.
                        Directory.Delete(AdrDokumentenPfadNew, True)
                    End If

                    UtilDienst.CopyAll(AdrDokumentenPfadToCopy, AdrDokumentenPfadNew) 'Dokumente duplizieren
                End If
            End If

            Return True
        Catch ex As Exception
            EvrovanErrorBox.Show("Adresse", "KopierenDokumente", ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Swaps the two parts of a name. With a comma, "Nachname, Vorname" becomes "Vorname Nachname".
    ''' Without a comma and with Dual set, "Vorname Nachname" becomes "Nachname, Vorname". Empty
    ''' input returns an empty string; any other input without a swap comes back unchanged.
    ''' </summary>
    Public Shared Function NameDrehen(ByVal nameSt As String, Optional ByVal Dual As Boolean = False) As String

        Dim mHole As Integer
        Dim mVon As Integer

        If UtilString.IsStringLeer(nameSt) Then Return ""

        ' InStr is 1-based and returns 0 when there is no comma; only the first comma is used.
        mHole = InStr(1, nameSt, ",")

        If mHole > 0 Then
            ' One space after the comma is skipped: in "Nachname, Vorname" the comma is at
            ' position 9, so the first name starts at 11. Trim also removes any further spaces.
            If Mid(nameSt, mHole + 1, 1) = " " Then
                mVon = mHole + 2
            Else
                mVon = mHole + 1
            End If
            nameSt = Trim(Mid(nameSt, mVon)) & " " & Trim(Left(nameSt, mHole - 1))
        Else
            If Dual Then
                ' Only the first space splits the text, so "A B C" becomes "B C, A".
                mHole = InStr(1, nameSt, " ")
                If mHole > 0 Then
                    nameSt = Trim(Mid(nameSt, mHole)) & ", " & Trim(Left(nameSt, mHole - 1))
                End If
            End If
        End If

        Return nameSt
    End Function

    ''' <summary>
    ''' Repeats the reference updates of NummerÄndern on one branch database, using a command on
    ''' that branch's open connection. The command must have no parameters yet, because the four key
    ''' parameters are added here. Unlike the single-server path, it leaves the Adressen row,
    ''' interest entries, down payments, personnel times, supplier tables and document folders
    ''' alone. The merge path ends by deleting the old address in that branch.
    ''' </summary>
    Private Shared Sub NummerÄndernEineFiliale(ByVal cmd As SqlClient.SqlCommand, ByVal nNummerÄndernOption As NummerÄndernOption, ByVal nAdrNeu As Adresse, ByVal nAdrAlt As Adresse)

        cmd.CommandType = CommandType.Text

        cmd.Parameters.AddWithValue("@AdrNummerNeu", nAdrNeu.Nummer)
        cmd.Parameters.AddWithValue("@AdrGruppeNeu", nAdrNeu.Gruppe)
        cmd.Parameters.AddWithValue("@AdrNummerAlt", nAdrAlt.Nummer)
        cmd.Parameters.AddWithValue("@AdrGruppeAlt", nAdrAlt.Gruppe)

        ' Each statement repoints one referencing table from the old key to the new one. Tables
        ' with a separate delivery-address key (the L_ columns) are updated twice, once per column
        ' pair.
        cmd.CommandText = "UPDATE AdressenLogbuch SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE AdressenStatistik SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE AdressenStatistik SET VerrechnungMit_AdrNummer=@AdrNummerNeu WHERE VerrechnungMit_AdrNummer=@AdrNummerAlt AND VerrechnungMit_AdrGruppe=@AdrGruppeAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE AdressenHyperlinks SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE KleinteilKopf SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE KleinteilKopf SET L_KundenNummer=@AdrNummerNeu, L_Gruppe=@AdrGruppeNeu WHERE L_Gruppe=@AdrGruppeAlt AND L_KundenNummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE KleinteilKopf_Storno SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE KleinteilKopf_Storno SET L_KundenNummer=@AdrNummerNeu, L_Gruppe=@AdrGruppeNeu WHERE L_Gruppe=@AdrGruppeAlt AND L_KundenNummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE Kassenbelege SET AdrNummer=@AdrNummerNeu, AdrGruppe=@AdrGruppeNeu WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        ' Reservations are matched by customer number alone, without group, and here they are
        ' updated for every group.
        cmd.CommandText = "UPDATE Artikel_KundenReservierung SET KundenNr=@AdrNummerNeu WHERE KundenNr=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE Buchabos SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE Buchabos SET L_KundenNummer=@AdrNummerNeu, L_KundenGruppe=@AdrGruppeNeu WHERE L_KundenGruppe=@AdrGruppeAlt AND L_KundenNummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE Schulbuch_Kopf SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE Adressen_UnterAdressen SET HauptNummer=@AdrNummerNeu, HauptGruppe=@AdrGruppeNeu WHERE HauptGruppe=@AdrGruppeAlt AND Hauptnummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE Adressen_UnterAdressen SET UnterNummer=@AdrNummerNeu, UnterGruppe=@AdrGruppeNeu WHERE UnterGruppe=@AdrGruppeAlt AND Unternummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()
        ' Postal address rows move only when the new address has none yet; otherwise the old rows
        ' remain under the old key.
        If AdrConnect.SqlConnector.DCount("KundenNr", "[Adressen_Anschrift]", "KundenNr=" & nAdrNeu.Nummer & " AND KundenGruppe=" & nAdrNeu.Gruppe) > 0 Then
        Else
            cmd.CommandText = "UPDATE Adressen_Anschrift SET KundenNr=@AdrNummerNeu, KundenGruppe=@AdrGruppeNeu WHERE KundenGruppe=@AdrGruppeAlt AND KundenNr=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
        End If
        cmd.CommandText = "UPDATE AdressenKostenstellen SET AdrNummer=@AdrNummerNeu, Adrgruppe=@AdrGruppeNeu WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
        cmd.ExecuteNonQuery()

        cmd.CommandText = "UPDATE KurzBriefUser SET KundenNr=@AdrNummerNeu, KundenGr=@AdrGruppeNeu WHERE KundenGr=@AdrGruppeAlt AND KundenNr=@AdrNummerAlt"
        cmd.ExecuteNonQuery()

        ' A merge keeps both telephone lists: the old address's rows are appended after the new
        ' address's highest line number.
        If nNummerÄndernOption = NummerÄndernOption.AdressenZusammenführen Then

            'Telefon-Zeile anfügen
            cmd.CommandText = "SELECT TOP 1 ZeilenNr FROM AdressenTelefon WHERE AdrGruppe=@AdrGruppeNeu AND AdrNummer=@AdrNummerNeu ORDER BY ZeilenNr DESC"
            Dim ResultTable As System.Data.DataTable = AdrConnect.SqlConnector.GetData(cmd, False)
            Dim ZeilenNr As Integer
            If Not ResultTable Is Nothing AndAlso ResultTable.Rows.Count > 0 Then
                ZeilenNr = CType(Val(UtilInt.NZ(ResultTable.Rows(0).Item("ZeilenNr"))), Integer)
                ' Rounds the highest line number down to a multiple of ten and adds ten: 37 gives
                ' 40 and 40 gives 50. The moved rows then get 40, 50, 60 and so on.
                ZeilenNr = CType(Int(ZeilenNr / 10) * 10 + 10, Integer)
            Else
                ZeilenNr = -1
            End If

            ' -1 marks a target without telephone rows; the old rows can then move with their line
            ' numbers unchanged.
            If ZeilenNr = -1 Then 'Gibt noch keine Telefoneinträge -> einfach summieren
                cmd.CommandText = "UPDATE AdressenTelefon SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "SELECT ID, AdrGruppe, AdrNummer, ZeilenNr FROM AdressenTelefon WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                ' The rows are renumbered in memory and written back together by SaveChanges.
                Dim ResultSet As SqlConnectResult = AdrConnect.SqlConnector.GetDataEdit(cmd)
                If Not ResultSet Is Nothing AndAlso Not ResultSet.DataTable Is Nothing Then
                    For Each rw As DataRow In ResultSet.DataTable.Rows
                        rw.Item("AdrNummer") = nAdrNeu.Nummer
                        rw.Item("ZeilenNr") = ZeilenNr
                        ZeilenNr = ZeilenNr + 10
                    Next
                    ResultSet.SaveChanges()
                End If
            End If

            'Userdefinierte Zeile

            cmd.CommandText = "SELECT * FROM AdressenUserdef WHERE AdrGruppe=@AdrGruppeNeu AND AdrNummer=@AdrNummerNeu AND " _
                        & "( LEN(isnull(Userdef1,''))>0 OR LEN(isnull(Userdef2,''))>0 OR LEN(isnull(Userdef3,''))>0 OR LEN(isnull(Userdef4,''))>0 OR  " _
                        & " LEN(isnull(Userdef5,''))>0 OR LEN(isnull(Userdef6,''))>0 OR LEN(isnull(Userdef7,''))>0 OR LEN(isnull(Userdef8,''))>0 OR  " _
                        & " LEN(isnull(Userdef9,''))>0 OR LEN(isnull(Userdef10,''))>0 OR isnull(Userdef11,'')<>'' OR isnull(Userdef12,'')<>'')"
            ' Looks for a user-defined row of the target that has at least one filled field. If
            ' one exists, the target's values win and the old row is deleted. Otherwise the empty
            ' target row is deleted and the old row is moved over.
            Dim ResultTable2 As System.Data.DataTable = AdrConnect.SqlConnector.GetData(cmd, False)
            If Not ResultTable2 Is Nothing AndAlso ResultTable2.Rows.Count > 0 Then
                cmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerNeu AND AdrGruppe=@AdrGruppeNeu"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE AdressenUserdef SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()
            End If

            ' Both objects are reloaded so that the empty-field check below sees the values stored
            ' after the updates above.
            nAdrAlt.Nachlesen()
            nAdrNeu.Nachlesen()

            ' Collects SET clauses for target fields that are empty, filling them with the old
            ' address's value. The birthday counts as empty at the sentinel date in the check, and
            ' BLZ counts as empty at 0.
            Dim cmdText = ""

            If UtilString.NZ(nAdrNeu.Name1, "") = "" Then cmdText = cmdText & ", Name1='" & Replace(UtilString.NZ(nAdrAlt.Name1, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Name2, "") = "" Then cmdText = cmdText & ", Name2='" & Replace(UtilString.NZ(nAdrAlt.Name2, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Name3, "") = "" Then cmdText = cmdText & ", Name3='" & Replace(UtilString.NZ(nAdrAlt.Name3, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Anrede, "") = "" Then cmdText = cmdText & ", Anrede='" & Replace(UtilString.NZ(nAdrAlt.Anrede, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Anrede_Titel, "") = "" Then cmdText = cmdText & ", Anrede_Titel='" & Replace(UtilString.NZ(nAdrAlt.Anrede_Titel, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.zuHänden, "") = "" Then cmdText = cmdText & ", zuHänden='" & Replace(UtilString.NZ(nAdrAlt.zuHänden, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Strasse, "") = "" Then cmdText = cmdText & ", Strasse='" & Replace(UtilString.NZ(nAdrAlt.Strasse, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.PLZ, "") = "" Then cmdText = cmdText & ", PLZ='" & Replace(UtilString.NZ(nAdrAlt.PLZ, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Ort, "") = "" Then cmdText = cmdText & ", Ort='" & Replace(UtilString.NZ(nAdrAlt.Ort, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Handy, "") = "" Then cmdText = cmdText & ", Handy='" & Replace(UtilString.NZ(nAdrAlt.Handy, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Fax, "") = "" Then cmdText = cmdText & ", Fax='" & Replace(UtilString.NZ(nAdrAlt.Fax, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Telefon, "") = "" Then cmdText = cmdText & ", Telefon='" & Replace(UtilString.NZ(nAdrAlt.Telefon, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.eMail, "") = "" Then cmdText = cmdText & ", Email='" & Replace(UtilString.NZ(nAdrAlt.eMail, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Homepage, "") = "" Then cmdText = cmdText & ", Homepage='" & Replace(UtilString.NZ(nAdrAlt.Homepage, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.KundenKartenNr, "") = "" Then cmdText = cmdText & ", KundenKartenNr='" & Replace(UtilString.NZ(nAdrAlt.KundenKartenNr, ""), "'", "''") & "'"
            If UtilDate.NZ(nAdrNeu.Geburtstag, #1/1/1900#) = #1/1/1900# Then cmdText = cmdText & ", Geburtstag='" & UtilDate.DateToSQLFormat(UtilDate.NZ(nAdrAlt.Geburtstag)) & "'"
            If UtilString.NZ(nAdrNeu.Briefanrede, "") = "" Then cmdText = cmdText & ", Briefanrede='" & Replace(UtilString.NZ(nAdrAlt.Briefanrede, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.Bankname, "") = "" Then cmdText = cmdText & ", Bankname='" & Replace(UtilString.NZ(nAdrAlt.Bankname, ""), "'", "''") & "'"
            If UtilInt.NZ(nAdrNeu.m_BLZ, 0) = 0 Then cmdText = cmdText & ", BLZ='" & UtilInt.NZ(nAdrAlt.m_BLZ, "") & "'"
            If UtilString.NZ(nAdrNeu.BankKontoNummer, "") = "" Then cmdText = cmdText & ", BankKontoNummer='" & Replace(UtilString.NZ(nAdrAlt.BankKontoNummer, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.IBAN, "") = "" Then cmdText = cmdText & ", Iban='" & Replace(UtilString.NZ(nAdrAlt.IBAN, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.BIC, "") = "" Then cmdText = cmdText & ", BIC='" & Replace(UtilString.NZ(nAdrAlt.BIC, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.KontoInhaber, "") = "" Then cmdText = cmdText & ", KontoInhaber='" & Replace(UtilString.NZ(nAdrAlt.KontoInhaber, ""), "'", "''") & "'"
            If UtilString.NZ(nAdrNeu.SEPAMandatsreferenz, "") = "" Then cmdText = cmdText & ", SEPAMandatsreferenz='" & Replace(UtilString.NZ(nAdrAlt.SEPAMandatsreferenz, ""), "'", "''") & "'"

            ' Nummer=Nummer assigns the column to itself and changes nothing. It lets every
            ' collected clause start with a comma and keeps the UPDATE valid when no field was
            ' added.
            cmd.CommandText = "UPDATE Adressen SET Nummer=Nummer " & cmdText & "  WHERE Nummer=@AdrNummerNeu AND Gruppe=@AdrGruppeNeu"
            cmd.ExecuteNonQuery()

            ' A separate command on the same branch connection is used, so the deletion starts
            ' without the four parameters already attached to cmd.
            Dim cmd2 As SqlClient.SqlCommand = cmd.Connection.CreateCommand

            nAdrAlt.LöschenInFiliale(cmd2, False)

        Else

            ' Plain renumbering: a user-defined row already on the new key is removed first so the
            ' moved row does not duplicate it. Then user-defined and telephone rows move
            ' unchanged.
            cmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerNeu AND AdrGruppe=@AdrGruppeNeu"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "UPDATE AdressenUserdef SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "UPDATE AdressenTelefon SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            cmd.ExecuteNonQuery()

        End If

    End Sub

    ''' <summary>
    ''' Runs the renumbering on every branch database listed as active on the same server. The
    ''' server name comes from the main connection string, and a central catalog lists the branch
    ''' databases. Each branch gets its own connection and a call of NummerÄndernEineFiliale. A
    ''' failure in one branch is swallowed so the remaining branches still run, and a failure while
    ''' reading the list ends the method without a message.
    ''' </summary>
    Private Shared Sub NummerÄndernAlleFilialen(ByVal nNummerÄndernOption As NummerÄndernOption, ByVal nAdrNeu As Adresse, ByVal nAdrAlt As Adresse)

        Dim cmd As New SqlClient.SqlCommand
        Dim Conn As New System.Data.SqlClient.SqlConnection

        ' CutBetweenChar takes the text between "Data Source=" and the next ";": a connection
        ' string starting "Data Source=SRV01;" yields SRV01.
        Dim ServerName As String = UtilString.CutBetweenChar(AdrConnect.SqlConnector.ConnectionString, "Data Source=", ";")

        cmd.Connection = Conn
        cmd.Connection.ConnectionString = "Data Source=" & ServerName & ";Initial Catalog=dordeRelReplikationDB;User ID=sa;Password=PASSWORD_PLACEHOLDER;;Asynchronous Processing=true"
        cmd.Connection.Open()

        If cmd.Connection.State = ConnectionState.Open Then

            ' Only databases whose DBStatus is 0 are processed; the DBConnect column holds each
            ' branch's catalog name.
            cmd.CommandText = "SELECT * FROM System_DBs WHERE DBStatus = 0"
            Dim dt As New DataTable
            Dim da As SqlClient.SqlDataAdapter
            Try
                da = New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
                If dt.Rows.Count > 0 Then

                    For Count As Integer = 0 To (dt.Rows.Count() - 1)
                        Try
                            Dim ServerConnString As String
                            Dim cmd2 As SqlClient.SqlCommand = Nothing
                            Dim Conn2 As New System.Data.SqlClient.SqlConnection
                            ' Same server for every branch; only the catalog changes.
                            ServerConnString = "Data Source=" & ServerName & ";Initial Catalog=" & dt.Rows(Count)("DBConnect").ToString & ";User ID=sa;Password=PASSWORD_PLACEHOLDER;;Asynchronous Processing=true"
                            Conn2.ConnectionString = ServerConnString
                            Try
                                ' A branch that cannot be opened is skipped: the open error is
                                ' ignored, and the state check below is then false.
                                Conn2.Open()
                            Catch ex As Exception
                            End Try

                            If Conn2.State = ConnectionState.Open Then

                                cmd2 = Conn2.CreateCommand
                                NummerÄndernEineFiliale(cmd2, nNummerÄndernOption, nAdrNeu, nAdrAlt)

                            End If

                            ' When the branch never opened, cmd2 is still Nothing, so this Close
                            ' throws; the empty Catch absorbs it.
                            Try
                                cmd2.Connection.Close()
                            Catch ex As Exception

                            End Try

                            Conn2 = Nothing
                            cmd2 = Nothing


                        Catch ex As Exception
                        End Try
                    Next

                End If

            Catch ex As Exception
                Exit Sub
            End Try

        Else
            Exit Sub
        End If

        Try
            Conn.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Chooses between a plain renumbering, where the old key's data simply moves, and a merge of
    ''' two existing addresses, where the old address is folded into the new one and then deleted.
    ''' </summary>
    Enum NummerÄndernOption
        AdressNummerÄndern
        AdressenZusammenführen
    End Enum

    ''' <summary>
    ''' Moves all data of nAdrAlt to the key of nAdrNeu. In multi-branch mode the work goes to
    ''' NummerÄndernAlleFilialen. Otherwise one command on the main connection runs a fixed sequence
    ''' of updates, followed by either the merge steps or the plain renumbering steps.
    ''' NummerInAdressTabelleÄndern only affects this single-server path.
    ''' </summary>
    Public Shared Sub NummerÄndern(ByVal nNummerÄndernOption As NummerÄndernOption, ByVal nAdrNeu As Adresse, ByVal nAdrAlt As Adresse, ByVal NummerInAdressTabelleÄndern As Boolean)

        ' The setting FILIALMOD_EinServer_ADR is read as text, with "0" passed as the fallback,
        ' and converted to Boolean under Option Strict Off. "0" gives False and other numbers give
        ' True; text that is neither a number nor a Boolean literal throws.
        If UtilString.NZ(AdrConnect.SqlConnector.DLookUp("Wert", "Vorgaben", "Feldname = 'FILIALMOD_EinServer_ADR'"), "0") Then

            NummerÄndernAlleFilialen(nNummerÄndernOption, nAdrNeu, nAdrAlt)

        Else

            Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
            cmd.CommandType = CommandType.Text

            ' The four key parameters are attached once; every statement below reuses them and
            ' only swaps CommandText.
            cmd.Parameters.AddWithValue("@AdrNummerNeu", nAdrNeu.Nummer)
            cmd.Parameters.AddWithValue("@AdrGruppeNeu", nAdrNeu.Gruppe)
            cmd.Parameters.AddWithValue("@AdrNummerAlt", nAdrAlt.Nummer)
            cmd.Parameters.AddWithValue("@AdrGruppeAlt", nAdrAlt.Gruppe)

            ' The Adressen row itself is renumbered only when asked and when the numbers differ;
            ' its group is left unchanged.
            If NummerInAdressTabelleÄndern Then
                If Not nAdrNeu.Nummer = nAdrAlt.Nummer Then
                    cmd.CommandText = "UPDATE Adressen SET Nummer=@AdrNummerNeu WHERE Nummer=@AdrNummerAlt AND Gruppe=@AdrGruppeAlt"
                    cmd.ExecuteNonQuery()
                End If

            End If

            cmd.CommandText = "UPDATE AdressenLogbuch SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE AdressenStatistik SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE AdressenStatistik SET VerrechnungMit_AdrNummer=@AdrNummerNeu WHERE VerrechnungMit_AdrNummer=@AdrNummerAlt AND VerrechnungMit_AdrGruppe=@AdrGruppeAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE AdressenHyperlinks SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
            cmd.ExecuteNonQuery()
            ' Interest entries: when the target already has any, the old ones are deleted instead
            ' of moved, so the target's list stays as it is.
            If AdrConnect.SqlConnector.DCount("InteressenID", "[AdressenInteressen Neu]", "AdrNr=" & nAdrNeu.Nummer & " AND AdrGruppe=" & nAdrNeu.Gruppe) > 0 Then
                cmd.CommandText = "DELETE FROM [AdressenInteressen Neu] WHERE AdrNr=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "UPDATE [AdressenInteressen Neu] SET AdrNr=@AdrNummerNeu, AdrGruppe=@AdrGruppeNeu WHERE (AdrNr=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt)"
                cmd.ExecuteNonQuery()
            End If
            cmd.CommandText = "UPDATE KleinteilKopf SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE KleinteilKopf SET L_KundenNummer=@AdrNummerNeu, L_Gruppe=@AdrGruppeNeu WHERE L_Gruppe=@AdrGruppeAlt AND L_KundenNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE KleinteilKopf_Storno SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE KleinteilKopf_Storno SET L_KundenNummer=@AdrNummerNeu, L_Gruppe=@AdrGruppeNeu WHERE L_Gruppe=@AdrGruppeAlt AND L_KundenNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Kassenbelege SET AdrNummer=@AdrNummerNeu, AdrGruppe=@AdrGruppeNeu WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Kasse_Anzahlungen SET AdrNummer=@AdrNummerNeu, AdrGruppe=@AdrGruppeNeu WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()

            ' Reservations carry only a customer number, so they are updated only when the target
            ' is a customer. Personnel times below are likewise updated only for the personnel
            ' group.
            If nAdrNeu.Gruppe = AdrGruppe.Kunde Then
                cmd.CommandText = "UPDATE Artikel_KundenReservierung SET KundenNr=@AdrNummerNeu WHERE KundenNr=@AdrNummerAlt"
                cmd.ExecuteNonQuery()
            End If

            cmd.CommandText = "UPDATE Buchabos SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Buchabos SET L_KundenNummer=@AdrNummerNeu, L_KundenGruppe=@AdrGruppeNeu WHERE L_KundenGruppe=@AdrGruppeAlt AND L_KundenNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Buchabos_Wareneingang SET KundenNummer=@AdrNummerNeu WHERE KundenNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Schulbuch_Kopf SET KundenNummer=@AdrNummerNeu, Gruppe=@AdrGruppeNeu WHERE Gruppe=@AdrGruppeAlt AND Kundennummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Adressen_UnterAdressen SET HauptNummer=@AdrNummerNeu, HauptGruppe=@AdrGruppeNeu WHERE HauptGruppe=@AdrGruppeAlt AND Hauptnummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE Adressen_UnterAdressen SET UnterNummer=@AdrNummerNeu, UnterGruppe=@AdrGruppeNeu WHERE UnterGruppe=@AdrGruppeAlt AND Unternummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()
            ' Same rule as in the branch path: postal address rows move only when the target has
            ' none.
            If AdrConnect.SqlConnector.DCount("KundenNr", "[Adressen_Anschrift]", "KundenNr=" & nAdrNeu.Nummer & " AND KundenGruppe=" & nAdrNeu.Gruppe) > 0 Then
            Else
                cmd.CommandText = "UPDATE Adressen_Anschrift SET KundenNr=@AdrNummerNeu, KundenGruppe=@AdrGruppeNeu WHERE KundenGruppe=@AdrGruppeAlt AND KundenNr=@AdrNummerAlt"
                cmd.ExecuteNonQuery()
            End If
            cmd.CommandText = "UPDATE AdressenKostenstellen SET AdrNummer=@AdrNummerNeu, Adrgruppe=@AdrGruppeNeu WHERE AdrGruppe=@AdrGruppeAlt AND AdrNummer=@AdrNummerAlt"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "UPDATE KurzBriefUser SET KundenNr=@AdrNummerNeu, KundenGr=@AdrGruppeNeu WHERE KundenGr=@AdrGruppeAlt AND KundenNr=@AdrNummerAlt"
            cmd.ExecuteNonQuery()

            If nAdrNeu.Gruppe = AdrGruppe.Personal Then
                cmd.CommandText = "UPDATE Adressen_Personal_Zeiten set AdrNummer=@AdrNummerNeu, AdrGruppe=@AdrGruppeNeu where AdrNummer=@AdrNummerAlt and AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()
            End If
            ' The merge steps below follow the sequence of NummerÄndernEineFiliale. They add the
            ' document folder merge, the customer card points, the BücherGilde flag and the final
            ' deletion through Löschen.
            If nNummerÄndernOption = NummerÄndernOption.AdressenZusammenführen Then
                'Telefon-Zeile anfügen
                cmd.CommandText = "SELECT TOP 1 ZeilenNr FROM AdressenTelefon WHERE AdrGruppe=@AdrGruppeNeu AND AdrNummer=@AdrNummerNeu ORDER BY ZeilenNr DESC"
                Dim ResultTable As System.Data.DataTable = AdrConnect.SqlConnector.GetData(cmd, False)
                Dim ZeilenNr As Integer
                If Not ResultTable Is Nothing AndAlso ResultTable.Rows.Count > 0 Then
                    ZeilenNr = CType(Val(UtilInt.NZ(ResultTable.Rows(0).Item("ZeilenNr"))), Integer)
                    ZeilenNr = CType(Int(ZeilenNr / 10) * 10 + 10, Integer)
                Else
                    ZeilenNr = -1
                End If

                If ZeilenNr = -1 Then 'Gibt noch keine Telefoneinträge -> einfach summieren
                    cmd.CommandText = "UPDATE AdressenTelefon SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                    cmd.ExecuteNonQuery()
                Else
                    cmd.CommandText = "SELECT ID, AdrGruppe, AdrNummer, ZeilenNr FROM AdressenTelefon WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                    Dim ResultSet As SqlConnectResult = AdrConnect.SqlConnector.GetDataEdit(cmd)
                    If Not ResultSet Is Nothing AndAlso Not ResultSet.DataTable Is Nothing Then
                        For Each rw As DataRow In ResultSet.DataTable.Rows
                            rw.Item("AdrNummer") = nAdrNeu.Nummer
                            rw.Item("ZeilenNr") = ZeilenNr
                            ZeilenNr = ZeilenNr + 10
                        Next
                        ResultSet.SaveChanges()
                    End If
                End If

                'Userdefinierte Zeile
                cmd.CommandText = "SELECT * FROM AdressenUserdef WHERE AdrGruppe=@AdrGruppeNeu AND AdrNummer=@AdrNummerNeu AND " _
                                     & "( LEN(isnull(Userdef1,''))>0 OR LEN(isnull(Userdef2,''))>0 OR LEN(isnull(Userdef3,''))>0 OR LEN(isnull(Userdef4,''))>0 OR  " _
                                     & " LEN(isnull(Userdef5,''))>0 OR LEN(isnull(Userdef6,''))>0 OR LEN(isnull(Userdef7,''))>0 OR LEN(isnull(Userdef8,''))>0 OR  " _
                                     & " LEN(isnull(Userdef9,''))>0 OR LEN(isnull(Userdef10,''))>0 OR isnull(Userdef11,'')<>'' OR isnull(Userdef12,'')<>'')"
                Dim ResultTable2 As System.Data.DataTable = AdrConnect.SqlConnector.GetData(cmd, False)
                If Not ResultTable2 Is Nothing AndAlso ResultTable2.Rows.Count > 0 Then
                    cmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                    cmd.ExecuteNonQuery()
                Else
                    cmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerNeu AND AdrGruppe=@AdrGruppeNeu"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE AdressenUserdef SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                    cmd.ExecuteNonQuery()
                End If

                ' Document folders are merged. Any IO error is shown, and the remaining merge
                ' steps still run.
                Try
                    Dim AdrDokumentenPfadNew As String = nAdrNeu.GetDokumentenPfad()
                    Dim AdrDokumentenPfadOld As String = nAdrAlt.GetDokumentenPfad()

                    ' AndAlso binds tighter than OrElse, so this reads as (old folder exists and
                    ' has entries) OrElse (new folder exists and has entries).
                    If Directory.Exists(AdrDokumentenPfadOld) AndAlso Directory.GetFileSystemEntries(AdrDokumentenPfadOld).Length > 0 _
                        OrElse Directory.Exists(AdrDokumentenPfadNew) AndAlso Directory.GetFileSystemEntries(AdrDokumentenPfadNew).Length > 0 Then
                        Dim newFiles() As String = Directory.GetFileSystemEntries(AdrDokumentenPfadNew)
                        Dim oldFiles() As String = Directory.GetFileSystemEntries(AdrDokumentenPfadOld)
                        ' If only the old folder has entries, the empty new folder is removed and
                        ' the old folder is moved in as a whole, subfolders included.
                        If oldFiles.Length > 0 AndAlso newFiles.Length <= 0 Then
                            'alter Ordner enthält Einträge neuer Nicht 
                            'neuen Pfad löschen
                            'oldpath in newpath kopieren
                            If Directory.Exists(AdrDokumentenPfadNew) Then
                                Directory.Delete(AdrDokumentenPfadNew, True)
                            End If
                            Directory.Move(AdrDokumentenPfadOld, AdrDokumentenPfadNew) 'Dokumente verschieben
                        Else
                            'Alter Pfad enthält Files -> newPath macht den Vergleich, ob dokumente gleich heissen und kopiert nicht vorhandene files 
                            Dim fileEntriesToMove() As String = Directory.GetFiles(AdrDokumentenPfadOld)
                            Dim DirEntriesToMerge() As String = Directory.GetDirectories(AdrDokumentenPfadOld)
                            ' Otherwise only the files at the top level of the old folder are
                            ' moved. A name already present in the new folder gets a counter:
                            ' a.pdf becomes a(1).pdf, or a(2).pdf if that exists too.
                            For Each filePath As String In fileEntriesToMove
                                Dim c As Integer = 0
                                Dim found = False
                                ' The loop ends only once a free name is found and the move has
                                ' run; c = 0 tries the original name.
                                While found = False
                                    If c = 0 Then
                                        Dim newpath = AdrDokumentenPfadNew & "\" & UtilDienst.GetFileName(filePath)
                                        If Not File.Exists(newpath) Then
                                            File.Move(AdrDokumentenPfadOld & "\" & UtilDienst.GetFileName(filePath), newpath)
                                            found = True
                                        End If
                                    Else
                                        Dim fi As New FileInfo(filePath)
                                        Dim newpath = AdrDokumentenPfadNew & "\" & fi.Name.Replace(fi.Extension, "") & "(" & c & ")" & fi.Extension
                                        If Not File.Exists(newpath) Then
                                            File.Move(AdrDokumentenPfadOld & "\" & UtilDienst.GetFileName(filePath), newpath)
                                            found = True
                                        End If
                                    End If
                                    c += 1
                                End While
                            Next
                        End If
                    End If
                Catch ex As Exception
                    EvrovanErrorBox.Show("Adresse", "NummerÄndern", ex.Message)
                End Try

                ' Reloaded so the card number check and the empty-field fill below compare the
                ' values stored after all updates.
                nAdrAlt.Nachlesen()
                nAdrNeu.Nachlesen()
                ' Customer card points are rebooked only when both addresses have a card number.
                ' If only the old one has a number, the fill below copies it to the target, so the
                ' points stay attached to the card.
                If Not UtilString.NZ(nAdrNeu.KundenKartenNr, "") = "" AndAlso Not UtilString.NZ(nAdrAlt.KundenKartenNr, "") = "" Then
                    cmd.CommandText = "UPDATE Kundenkarten_Punkte SET KundenKartenNr='" & Replace(nAdrNeu.KundenKartenNr, "'", "''") & "' WHERE KundenKartenNr='" & Replace(nAdrAlt.KundenKartenNr, "'", "''") & "'"
                    cmd.ExecuteNonQuery()
                End If

                ' Same empty-field fill as in the branch path, starting from the no-op
                ' Nummer=Nummer so every clause can begin with a comma.
                Dim cmdText = ""

                If UtilString.NZ(nAdrNeu.Name1, "") = "" Then cmdText = cmdText & ", Name1='" & Replace(UtilString.NZ(nAdrAlt.Name1, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Name2, "") = "" Then cmdText = cmdText & ", Name2='" & Replace(UtilString.NZ(nAdrAlt.Name2, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Name3, "") = "" Then cmdText = cmdText & ", Name3='" & Replace(UtilString.NZ(nAdrAlt.Name3, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Anrede, "") = "" Then cmdText = cmdText & ", Anrede='" & Replace(UtilString.NZ(nAdrAlt.Anrede, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Anrede_Titel, "") = "" Then cmdText = cmdText & ", Anrede_Titel='" & Replace(UtilString.NZ(nAdrAlt.Anrede_Titel, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.zuHänden, "") = "" Then cmdText = cmdText & ", zuHänden='" & Replace(UtilString.NZ(nAdrAlt.zuHänden, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Strasse, "") = "" Then cmdText = cmdText & ", Strasse='" & Replace(UtilString.NZ(nAdrAlt.Strasse, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.PLZ, "") = "" Then cmdText = cmdText & ", PLZ='" & Replace(UtilString.NZ(nAdrAlt.PLZ, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Ort, "") = "" Then cmdText = cmdText & ", Ort='" & Replace(UtilString.NZ(nAdrAlt.Ort, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Handy, "") = "" Then cmdText = cmdText & ", Handy='" & Replace(UtilString.NZ(nAdrAlt.Handy, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Fax, "") = "" Then cmdText = cmdText & ", Fax='" & Replace(UtilString.NZ(nAdrAlt.Fax, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Telefon, "") = "" Then cmdText = cmdText & ", Telefon='" & Replace(UtilString.NZ(nAdrAlt.Telefon, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.eMail, "") = "" Then cmdText = cmdText & ", Email='" & Replace(UtilString.NZ(nAdrAlt.eMail, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Homepage, "") = "" Then cmdText = cmdText & ", Homepage='" & Replace(UtilString.NZ(nAdrAlt.Homepage, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.KundenKartenNr, "") = "" Then cmdText = cmdText & ", KundenKartenNr='" & Replace(UtilString.NZ(nAdrAlt.KundenKartenNr, ""), "'", "''") & "'"
                If UtilDate.NZ(nAdrNeu.Geburtstag, #1/1/1900#) = #1/1/1900# Then cmdText = cmdText & ", Geburtstag='" & UtilDate.DateToSQLFormat(UtilDate.NZ(nAdrAlt.Geburtstag)) & "'"
                If UtilString.NZ(nAdrNeu.Briefanrede, "") = "" Then cmdText = cmdText & ", Briefanrede='" & Replace(UtilString.NZ(nAdrAlt.Briefanrede, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.Bankname, "") = "" Then cmdText = cmdText & ", Bankname='" & Replace(UtilString.NZ(nAdrAlt.Bankname, ""), "'", "''") & "'"
                If UtilInt.NZ(nAdrNeu.m_BLZ, 0) = 0 Then cmdText = cmdText & ", BLZ='" & UtilInt.NZ(nAdrAlt.m_BLZ, "") & "'"
                If UtilString.NZ(nAdrNeu.BankKontoNummer, "") = "" Then cmdText = cmdText & ", BankKontoNummer='" & Replace(UtilString.NZ(nAdrAlt.BankKontoNummer, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.IBAN, "") = "" Then cmdText = cmdText & ", Iban='" & Replace(UtilString.NZ(nAdrAlt.IBAN, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.BIC, "") = "" Then cmdText = cmdText & ", BIC='" & Replace(UtilString.NZ(nAdrAlt.BIC, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.KontoInhaber, "") = "" Then cmdText = cmdText & ", KontoInhaber='" & Replace(UtilString.NZ(nAdrAlt.KontoInhaber, ""), "'", "''") & "'"
                If UtilString.NZ(nAdrNeu.SEPAMandatsreferenz, "") = "" Then cmdText = cmdText & ", SEPAMandatsreferenz='" & Replace(UtilString.NZ(nAdrAlt.SEPAMandatsreferenz, ""), "'", "''") & "'"
                ' Unlike the branch path, a set BücherGilde flag is carried over. CInt(True)
                ' yields -1 in VB, and that value is written.
                If nAdrAlt.BücherGilde Then cmdText = cmdText & ", BücherGilde=" & CInt(nAdrAlt.BücherGilde)

                cmd.CommandText = "UPDATE Adressen SET Nummer=Nummer " & cmdText & "  WHERE Nummer=@AdrNummerNeu AND Gruppe=@AdrGruppeNeu"
                cmd.ExecuteNonQuery()

                ' The old address is deleted only after everything above has been moved; False is
                ' passed on to Löschen.
                nAdrAlt.Löschen(False)
            Else
                ' Plain renumbering: for customers, a user-defined row already on the new key is
                ' removed before the old row is moved onto it.
                If nAdrNeu.Gruppe = AdrGruppe.Kunde Then
                    cmd.CommandText = "DELETE FROM AdressenUserdef WHERE AdrNummer=@AdrNummerNeu AND AdrGruppe=@AdrGruppeNeu"
                    cmd.ExecuteNonQuery()
                End If
                cmd.CommandText = "UPDATE AdressenUserdef SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE AdressenTelefon SET AdrNummer=@AdrNummerNeu WHERE AdrNummer=@AdrNummerAlt AND AdrGruppe=@AdrGruppeAlt"
                cmd.ExecuteNonQuery()

                ' Suppliers are referenced by number alone in article orders and publisher
                ' assignments, and as text in four Vorgaben entries; these are updated only for
                ' the supplier group.
                If nAdrNeu.Gruppe = AdrGruppe.Lieferant Then
                    cmd.CommandText = "UPDATE Artikel_LieferantBestellungen SET LieferantNr=@AdrNummerNeu WHERE LieferantNr=@AdrNummerAlt"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE Artikel_Verlagszuweisung SET AdressNummer=@AdrNummerNeu WHERE AdressNummer=@AdrNummerAlt"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE Artikel_Verlagszuweisung SET Auslieferung_AdrNummer=@AdrNummerNeu WHERE Auslieferung_AdrNummer=@AdrNummerAlt"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE Artikel_Verlagszuweisung SET ZusammenSchluss_AdrNummer=@AdrNummerNeu WHERE ZusammenSchluss_AdrNummer=@AdrNummerAlt"
                    cmd.ExecuteNonQuery()
                    ' LIKE without wildcards matches the stored text exactly: old number 12
                    ' matches '12' but not '123'.
                    cmd.CommandText = "UPDATE Vorgaben SET Wert = '" & nAdrNeu.Nummer.ToString & "' " & _
                                      "WHERE Feldname='UmbreitAdressNr' AND Wert LIKE '" & nAdrAlt.Nummer.ToString & "'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE Vorgaben SET Wert = '" & nAdrNeu.Nummer.ToString & "' " & _
                                      "WHERE Feldname='KOEAdressNr' AND Wert LIKE '" & nAdrAlt.Nummer.ToString & "'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE Vorgaben SET Wert = '" & nAdrNeu.Nummer.ToString & "' " & _
                                      "WHERE Feldname='BratavanAdressNr' AND Wert LIKE '" & nAdrAlt.Nummer.ToString & "'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE Vorgaben SET Wert = '" & nAdrNeu.Nummer.ToString & "' " & _
                                      "WHERE Feldname='AnabelAdressNr' AND Wert LIKE '" & nAdrAlt.Nummer.ToString & "'"
                    cmd.ExecuteNonQuery()
                End If
                Try
                    Dim AdrDokumentenPfadNew As String = nAdrNeu.GetDokumentenPfad()
                    Dim AdrDokumentenPfadOld As String = nAdrAlt.GetDokumentenPfad()

                    ' When the old document folder has entries, it replaces the new folder
                    ' completely; an empty or missing old folder leaves the new folder as it is.
                    If Directory.Exists(AdrDokumentenPfadOld) AndAlso Directory.GetFileSystemEntries(AdrDokumentenPfadOld).Length > 0 Then 'Oldpath existiert und enthält einträge -> delete,copy 
                        'if new path exists delete it

                        If Directory.Exists(AdrDokumentenPfadNew) Then
                            Directory.Delete(AdrDokumentenPfadNew, True)
                        End If
                        Directory.Move(AdrDokumentenPfadOld, AdrDokumentenPfadNew) 'Dokumente verschieben
                    End If

                Catch ex As Exception
                    EvrovanErrorBox.Show("Adresse", "NummerÄndern", ex.Message)
                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' True only when the Debitoren module setting equals 12; the default 10 and every other value
    ''' give False.
    ''' </summary>
    Private Shared Function DebiKredi_NeueFinanzmoduleAktiviert() As Boolean

        Dim Wert As Double = VorgabeDouble.GetVorgabewert("BelletraModul_Debitoren", 10)

        If Wert = 12 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Returns the BaumID of the KD_Baum node of the given type whose ObjektID matches; callers
    ''' treat 0 as no node.
    ''' </summary>
    Private Shared Function KD_GetBaumIDFromObjektID(ByVal Typ As Integer, ByVal ObjektID As Integer) As Integer

        Return UtilInt.NZ(AdrConnect.SqlConnector.DLookUp("BaumID", "KD_Baum", "Typ=" & Typ & " AND ObjektID=" & ObjektID))

    End Function

    ''' <summary>
    ''' Returns the BaumID of a direct child of BaumID with the given type; callers treat 0 as no
    ''' child.
    ''' </summary>
    Private Shared Function KD_GetDirectChildID(ByVal Typ As Integer, ByVal BaumID As Integer) As Integer

        Return UtilInt.NZ(AdrConnect.SqlConnector.DLookUp("BaumID", "KD_Baum", "ParentID=" & BaumID & " AND Typ=" & Typ))

    End Function

    ''' <summary>
    ''' Merges the KD_Baum entries of the old address into the new one, looking nodes up by number
    ''' and Typ with no group. If only the old address has a node, that node is assigned to the new
    ''' number. If both have one, each child type present under both is merged into the new child.
    ''' The old address node is then deleted and its remaining children go under the new address
    ''' node.
    ''' </summary>
    Private Shared Sub KD_AdrNummerZusammenführen(ByVal AdrNummerAlt As Integer, ByVal AdrNummerNeu As Integer)

        Dim BaumID_NodeAdrExistOld As Integer = KD_GetBaumIDFromObjektID(KD_OBJECTTYP_ADRESSE, AdrNummerAlt)
        ' Nothing to merge when the old address has no node.
        If BaumID_NodeAdrExistOld = 0 Then Exit Sub

        Dim BaumID_NodeAdrExistNew As Integer = KD_GetBaumIDFromObjektID(KD_OBJECTTYP_ADRESSE, AdrNummerNeu)

        ' When the target has no node, changing ObjektID moves the whole subtree at once, because
        ' the children refer to the node by BaumID.
        If BaumID_NodeAdrExistNew = 0 Then

            'Neue Adresse ist im Kundendienst noch nicht angelegt, darum einfach umwidmen
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ObjektID=" & AdrNummerNeu & " WHERE Typ=" & KD_OBJECTTYP_ADRESSE & " AND ObjektID=" & AdrNummerAlt, True, True, 30)

        Else
            'Beide Adressen existieren im Kundendienst. Jetzt gilt es diese 2 Nodes zu verschmelzen

            'Messwerte Doubletten
            Dim BaumID_Node_NodeMesswerteOld As Integer = KD_GetDirectChildID(KD_OBJECTTYP_MESSWERTE, BaumID_NodeAdrExistOld)
            Dim BaumID_Node_NodeMesswerteNeu = KD_GetDirectChildID(KD_OBJECTTYP_MESSWERTE, BaumID_NodeAdrExistNew)
            ' Only when both addresses have a measurement node: the old one is deleted, its
            ' children are reparented to the new node, and its KD_Meßwerte rows are repointed.
            ' Deleting first orphans nothing, because the following UPDATEs still find the
            ' children through the old BaumID.
            If Not BaumID_Node_NodeMesswerteOld = 0 AndAlso Not BaumID_Node_NodeMesswerteNeu = 0 Then
                AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & BaumID_Node_NodeMesswerteOld, True, True, 30)
                AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & BaumID_Node_NodeMesswerteNeu & " WHERE ParentID=" & BaumID_Node_NodeMesswerteOld, True, True, 30)
                AdrConnect.SqlConnector.RunSql("UPDATE KD_Meßwerte SET BaumID=" & BaumID_Node_NodeMesswerteNeu & " WHERE BaumID=" & BaumID_Node_NodeMesswerteOld, True, True, 30)
            End If

            'Fälligkeiten-Doubletten
            Dim BaumID_Node_NodeFälligkeitOld As Integer = KD_GetDirectChildID(KD_OBJECTTYP_FAELLIGKEITEN, BaumID_NodeAdrExistOld)
            Dim BaumID_Node_NodeFälligkeitNew As Integer = KD_GetDirectChildID(KD_OBJECTTYP_FAELLIGKEITEN, BaumID_NodeAdrExistNew)
            ' Due-date and position nodes follow the same three steps, including repointing
            ' KD_Meßwerte rows to the surviving node.
            If Not BaumID_Node_NodeFälligkeitOld = 0 AndAlso Not BaumID_Node_NodeFälligkeitNew = 0 Then
                AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & BaumID_Node_NodeFälligkeitOld, True, True, 30)
                AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & BaumID_Node_NodeFälligkeitNew & " WHERE ParentID=" & BaumID_Node_NodeFälligkeitOld, True, True, 30)
                AdrConnect.SqlConnector.RunSql("UPDATE KD_Meßwerte SET BaumID=" & BaumID_Node_NodeFälligkeitNew & " WHERE BaumID=" & BaumID_Node_NodeFälligkeitOld, True, True, 30)
            End If

            'Positionen-Doubletten
            Dim BaumID_Node_NodePositionenOld As Integer = KD_GetDirectChildID(KD_OBJECTTYP_POSITIONEN, BaumID_NodeAdrExistOld)
            Dim BaumID_Node_NodePositionenNew As Integer = KD_GetDirectChildID(KD_OBJECTTYP_POSITIONEN, BaumID_NodeAdrExistNew)
            If Not BaumID_Node_NodePositionenOld = 0 AndAlso Not BaumID_Node_NodePositionenNew = 0 Then
                AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & BaumID_Node_NodePositionenOld, True, True, 30)
                AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & BaumID_Node_NodePositionenNew & " WHERE ParentID=" & BaumID_Node_NodePositionenOld, True, True, 30)
                AdrConnect.SqlConnector.RunSql("UPDATE KD_Meßwerte SET BaumID=" & BaumID_Node_NodePositionenNew & " WHERE BaumID=" & BaumID_Node_NodePositionenOld, True, True, 30)
            End If

            'Hyperlinks-Doubletten
            Dim BaumID_Node_NodeHyperlinksOld As Integer = KD_GetDirectChildID(KD_OBJECTTYP_HYPERLINKS, BaumID_NodeAdrExistOld)
            Dim BaumID_Node_NodeHyperlinksNew As Integer = KD_GetDirectChildID(KD_OBJECTTYP_HYPERLINKS, BaumID_NodeAdrExistNew)
            ' Duplicate hyperlink nodes are not merged; the user is only asked to clean up the
            ' target. Both nodes stay, and the old one ends up under the new address node through
            ' the reparenting below.
            If Not BaumID_Node_NodeHyperlinksOld = 0 AndAlso Not BaumID_Node_NodeHyperlinksNew = 0 Then
                Dim msg As String = "Es sind zwei mal Hyperlinks im Kundendienst." & vbNewLine & vbNewLine _
                    & "Bitte Adresse " & AdrNummerNeu & " im Kundendienst bereinigen und Baum auf Konsistenz prüfen."
                MsgBox(msg, MsgBoxStyle.Information, "Kundendienst zusammenführen")
            End If

            ' Finally the old address node is removed, and all its remaining direct children,
            ' including child nodes without a counterpart, move under the new address node.
            AdrConnect.SqlConnector.RunSql("DELETE FROM KD_Baum WHERE BaumID=" & BaumID_NodeAdrExistOld, True, True, 30)
            AdrConnect.SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & BaumID_NodeAdrExistNew & " WHERE ParentID=" & BaumID_NodeAdrExistOld, True, True, 30)

        End If

    End Sub

#End Region

End Class
