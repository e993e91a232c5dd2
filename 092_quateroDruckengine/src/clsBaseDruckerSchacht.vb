' Loads and holds the print configuration for one form type and template. LoadDruckForm reads the
' template's header row into a keyed collection, which most properties then read and write. It
' next builds the list of printer and tray ranges per copy and page. ELOEinstellungenLaden then
' applies the archive, PDF and ZUGFeRD switches, which are stored as negative copy numbers in the
' same tray table. Tray lookups go through FindSchachtInfo, which caches the matching entry for
' GetDrucker, SchachtNr and LetzteSeiteZuerst. Option Compare Text makes the = and <> string
' comparisons here case-insensitive.
Option Compare Text

Imports Quatero.Basis.Forms
Imports System.Drawing.Printing
Imports Quatero.Projektauftrag
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis
Imports System.Data
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Docbox
Imports quatero.DebugOutput
Imports quatero.Druckengine.Interfaces

Public Class clsBaseDruckerSchacht
    ''' <summary>
    ''' Stored in the header field PDFWeiterverarbeitung and read back through the property of the
    ''' same name.
    ''' </summary>
    Public Enum TypPDFErzeugungNachDruck As Integer
        Keine = 0
        Automatisch = 1
        MitNachfrage = 2
    End Enum
    Public Property PrinterSettingsGewaehlt As System.Drawing.Printing.PrinterSettings = Nothing
    Public FormNummer As Integer
    Public VorlageNr As Integer
    ''' <summary>
    ''' Printer and tray entries built by LoadDruckForm, searched in insertion order by
    ''' FindSchachtInfo, and extended with the archive printer by ELOEinstellungenLaden.
    ''' </summary>
    Private objExemplare As clsFormVorlageSchachtSteuerung
    ''' <summary>
    ''' Header values of the template row, keyed by column name, and stored as strings by
    ''' LoadDruckForm. Collection.Item throws on a missing key, so only the getters wrapped in Try
    ''' fall back to a default.
    ''' </summary>
    Friend objFormKopfDaten As Collection
    ''' <summary>
    ''' Set by FindSchachtInfo on a match and read right afterwards by GetDrucker, LetzteSeiteZuerst
    ''' and SchachtNr. A failed lookup leaves the previous entry in place.
    ''' </summary>
    Private objCurSchachtInfo As clsExemplarSchachtSteuerung
    Private strRechnerName As String
    Private strWindowsUserName As String
    Private strArchivDrucker As String
    Private blnELOArchivierung As Boolean
    Private blnELOArchivierungÜberPDF As Boolean
    Private blnZUGFeRDEnabled As Boolean
    Private intOrientation As Integer
    Private intDruckVonSeite As Integer = 1
    ''' <summary>
    ''' Page and copy limits start at 1 through 999999; ResetDruckEingrenzungen restores exactly
    ''' these values.
    ''' </summary>
    Private intDruckBisSeite As Integer = 999999
    Private intDruckVonExemplar As Integer = 1
    Private intDruckBisExemplar As Integer = 999999
    Private blnPDFMailMöglich As Boolean
    Public Property Seitenoffset As Integer
    Public Sub ResetDruckEingrenzungen()
        intDruckVonSeite = 1
        intDruckBisSeite = 999999
        intDruckVonExemplar = 1
        intDruckBisExemplar = 999999
    End Sub

    Public Sub SetSeitenEingrenzungFürDruck(ByVal VonSeite As Integer, ByVal BisSeite As Integer)
        intDruckVonSeite = VonSeite
        intDruckBisSeite = BisSeite
    End Sub

    Public Sub SetExemplarEingrenzungFürDruck(ByVal VonExemplar As Integer, ByVal BisExemplar As Integer)
        intDruckVonExemplar = VonExemplar
        intDruckBisExemplar = BisExemplar
    End Sub

    ''' <summary>
    ''' Overridable so derived classes can register further variables. The base class only passes
    ''' the current Seitenoffset under the name "Seitenoffset".
    ''' </summary>
    Public Overridable Sub DruckvariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        ' Übergabe des Konstruktors für die Variablendefinitionen
        ' insb. der Repeater- und Bodyfeld-Gruppe
        DatenEmpfänger.SetVariable("Seitenoffset", Seitenoffset, "", False, False)
    End Sub

    Public Property SortierungNachExemplar As Boolean = True


    Public Property Schachteinstellungen() As clsFormVorlageSchachtSteuerung
        Get
            Return objExemplare
        End Get
        Set(ByVal Value As clsFormVorlageSchachtSteuerung)
            objExemplare = Value
        End Set
    End Property

    ''' <summary>
    ''' Throws if FeldName is not a header column, since Collection.Item raises on unknown keys.
    ''' </summary>
    Public Function GetFormKopfdaten(ByVal FeldName As String) As String
        Return objFormKopfDaten.Item(FeldName)
    End Function
    Public ReadOnly Property Orientation As Integer
        Get
            Return intOrientation
        End Get
    End Property
    Public ReadOnly Property ArchivierungÜberPDFExport As Boolean
        Get
            Return blnELOArchivierungÜberPDF
        End Get
    End Property
    Public ReadOnly Property ArchivDrucker As String
        Get
            Return strArchivDrucker
        End Get
    End Property
    ''' <summary>
    ''' No tray is selected here; the value is fixed at 0.
    ''' </summary>
    Public ReadOnly Property ArchivDruckerSchacht As Integer
        Get
            Return 0
        End Get
    End Property


    ''' <summary>
    ''' Default property: obj("Size") returns the header field "MEFont_Size". Any name outside the
    ''' seven listed shows a message box and returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property MEFont(ByVal GewünschterWert As String) As Object
        Get
            Select Case GewünschterWert
                Case "Name", "Size", "Bold", "Italic", "Underline", "Strikethrough", "Color"
                    Return objFormKopfDaten.Item("MEFont_" & GewünschterWert)
                Case Else
                    MsgBox("Ungültige Parameterangabe für Mengeneinheit Fontwerte")
                    Return Nothing
            End Select
        End Get
    End Property

    Public Property FormatDatei As String
        Get
            Return objFormKopfDaten.Item("Formatdatei")
        End Get
        Set(ByVal Value As String)
            ' SetKopfItem adds the key if it is absent and replaces the value only if it differs.
            SetKopfItem(Value, "Formatdatei")
        End Set
    End Property

    Public Property DeckblattDatei As String
        Get
            Return objFormKopfDaten.Item("DeckblattDatei")
        End Get
        Set(ByVal Value As String)
            SetKopfItem(Value, "DeckblattDatei")
        End Set
    End Property

    Public Function LLDeckblattDatei() As Boolean
        ' True only for a non-empty cover file ending in ".lst"; under Option Compare Text,
        ' "Deckblatt.LST" also counts.
        Return (Not DeckblattDatei = "" AndAlso Right(DeckblattDatei, 4) = ".lst")
    End Function

    Public Property PDFArchivdatei As String
        Get
            ' The Try turns a missing header key into an empty string, so callers can test for "".
            Try
                Return objFormKopfDaten.Item("PDFArchivdatei")
            Catch e As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            SetKopfItem(Value, "PDFArchivdatei")
        End Set
    End Property

    Public Property PDFArchivdateiMailVersand As String
        Get
            Try
                Return objFormKopfDaten.Item("PDFDateinameMailVersand")
            Catch e As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            SetKopfItem(Value, "PDFDateinameMailVersand")
        End Set
    End Property


    Public Property PDFMailBetreff As String
        Get
            Return objFormKopfDaten.Item("PDFMailBetreff")
        End Get
        Set(ByVal Value As String)
            SetKopfItem(Value, "PDFMailBetreff")
        End Set
    End Property


    Public Property PDFMailText As String
        Get
            Try
                Return objFormKopfDaten.Item("PDFMailText")
            Catch e As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            SetKopfItem(Value, "PDFMailText")
        End Set
    End Property

    Public Property PDFWeiterverarbeitung As TypPDFErzeugungNachDruck
        Get
            Try
                ' The stored string converts to the enum; if the key is missing, the result is
                ' Keine.
                Return objFormKopfDaten.Item("PDFWeiterverarbeitung")
            Catch e As Exception
                Return TypPDFErzeugungNachDruck.Keine
            End Try
        End Get
        Set(ByVal Value As TypPDFErzeugungNachDruck)
            SetKopfItem(Value, "PDFWeiterverarbeitung")
        End Set
    End Property
    Public ReadOnly Property PDFMailMöglich As Boolean
        Get
            Return blnPDFMailMöglich
        End Get
    End Property
    Public Property AnzahlKopien As Integer
        Get
            ' Val gives 0 for an empty or non-numeric value, so "" or "0" yields 1 and "3" yields
            ' 3.
            Return Math.Max(Val(objFormKopfDaten.Item("AnzahlKopien")), 1)
        End Get
        Set(Value As Integer)
            SetKopfItem(Value, "AnzahlKopien")
        End Set
    End Property

    Public ReadOnly Property BerichtArt As Integer
        Get
            Return objFormKopfDaten.Item("BerichtArt")
        End Get
    End Property

    Public Property AnzahlKopienManuell As Integer

    ''' <summary>
    ''' A manual count above 0 wins. Zero or negative falls back to the header value, so manual 0
    ''' with header "2" prints 2 copies.
    ''' </summary>
    Public Overridable ReadOnly Property AnzahlKopienFürDruck As Integer
        Get
            If AnzahlKopienManuell <= 0 Then
                Return AnzahlKopien
            Else
                Return AnzahlKopienManuell
            End If
        End Get
    End Property

    Public Overridable Sub LoadDruckForm(ByVal FormNummer As Integer, ByVal VorlageNr As Integer)
        ' Uses this machine's name for the tray lookup.
        LoadDruckForm(My.Computer.Name, FormNummer, VorlageNr)
    End Sub

    Public Overridable Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer)
        Dim tblData As New DataSet
        Dim rowData As DataRow
        Dim colData As DataColumn
        Dim i As Integer
        ' The connection opens before On Error is set, so an open failure propagates as an
        ' exception instead of reaching Fehler.
        Dim objDBConnect As New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        objDBConnect.Open()

        Me.VorlageNr = VorlageNr
        Me.FormNummer = FormNummer
        strArchivDrucker = ""
        strRechnerName = RechnerName
        strWindowsUserName = GetUserName()

        ' From here, each failing statement shows its message and Resume Next continues with the
        ' following statement, so the method can finish with partly loaded settings.
        On Error GoTo Fehler
        tblData = OpenDataset(objDBConnect, "SELECT * FROM Druck_Formulartypen WHERE FormTypID=" & Me.FormNummer)
        If tblData.Tables(0).Rows.Count > 0 Then
            ' Mail is allowed for form numbers up to 130 and for 140 and 150. Otherwise
            ' MailButtonAnzeigen decides: form 120 is true, and form 200 takes the column value.
            blnPDFMailMöglich = Not (Me.FormNummer > 130 AndAlso Me.FormNummer <> 140 AndAlso Me.FormNummer <> 150) OrElse tblData.Tables(0).Rows(0).Item("MailButtonAnzeigen")
        Else
            blnPDFMailMöglich = True
        End If
        tblData.Clear()
        tblData = OpenDataset(objDBConnect, "SELECT * FROM Auftrag_Formular_Neu WHERE FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer)
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "LoadDruckForm FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer)
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, GetConnectionString)


        ' If no template row exists, objFormKopfDaten is not recreated and stays as it was
        ' (Nothing on a fresh instance). Header-backed properties without Try then fail.
        If tblData.Tables(0).Rows.Count > 0 Then
            objFormKopfDaten = New Collection
            rowData = tblData.Tables(0).Rows(0)
            i = 0
            For Each colData In tblData.Tables(0).Columns
                ' These three file-name columns go through ProgVars.GetDateinameAllgemein before
                ' storing; all other columns are stored as their ToString text.
                If colData.ColumnName = "PDFDateinameMailVersand" _
                    Or colData.ColumnName = "Formatdatei" _
                    Or colData.ColumnName = "FormatdateiDeckblatt" Then
                    objFormKopfDaten.Add(ProgVars.GetDateinameAllgemein(rowData.Item(colData.ColumnName).ToString), colData.ColumnName)
                Else
                    objFormKopfDaten.Add(rowData.Item(colData.ColumnName).ToString, colData.ColumnName)
                End If
            Next
            If Not UtilSystem.FileExist(objFormKopfDaten.Item("Formatdatei")) Then
                MsgBox("Druckvorlage '" & objFormKopfDaten.Item("Formatdatei") & "' nicht gefunden!", MsgBoxStyle.Critical, "Druckengine")
            End If

            ' Marker entry added after all columns, with value 0.
            objFormKopfDaten.Add(0, "DruckÜberLL")
        End If
        tblData.Clear()

        ' PadLeft leaves "$GLOBAL$" unchanged, so only that exact name (in any case) takes the
        ' Else branch; shorter names get padded and never match.
        If strRechnerName.PadLeft("$GLOBAL$".Length) <> "$GLOBAL$" Then
            ' Hier die Qualität abprüfen: Gewählten Rechner abfragen
            tblData = OpenDataset(objDBConnect, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "*" & SqlText(strWindowsUserName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
            If tblData.Tables(0).Rows.Count = 0 Then
                tblData.Clear()
                tblData = OpenDataset(objDBConnect, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                If tblData.Tables(0).Rows.Count = 0 Then
                    tblData.Clear()
                    tblData = OpenDataset(objDBConnect, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & "$GLOBAL$" & "*" & SqlText(strWindowsUserName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                    If tblData.Tables(0).Rows.Count = 0 Then
                        tblData.Clear()
                        tblData = OpenDataset(objDBConnect, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & "$GLOBAL$" & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                    End If
                End If
            End If
        Else
            tblData = OpenDataset(objDBConnect, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
        End If
        ' Rebuilt on every load, so entries from a previous form are discarded.
        ' ELOEinstellungenLaden relies on this object already existing.
        objExemplare = New clsFormVorlageSchachtSteuerung
        If tblData.Tables(0).Rows.Count > 0 Then
            For Each rowData In tblData.Tables(0).Rows
                ' "Standard" resolves to the default printer with tray 0. Both branches clamp
                ' BisExemplar and VonSeite to at least 1 and read BisSeite 0 as 99999, so a row
                ' 1/0/0/0 covers copy 1, pages 1 to 99999.
                If rowData("Drucker") = "Standard" Then
                    objExemplare.Add(New clsExemplarSchachtSteuerung(rowData("VonExemplar"), Math.Max(rowData("BisExemplar"), 1), Math.Max(rowData("VonSeite"), 1), IIf(rowData("BisSeite") = 0, 99999, rowData("BisSeite")), GetDefaultPrinter(), 0, "Standard", rowData("LetzteSeiteZuerst")))
                Else
                    ' A DBNull SchachtNr becomes tray 0.
                    objExemplare.Add(New clsExemplarSchachtSteuerung(rowData("VonExemplar"), Math.Max(rowData("BisExemplar"), 1), Math.Max(rowData("VonSeite"), 1), IIf(rowData("BisSeite") = 0, 99999, rowData("BisSeite")), rowData("Drucker"), If(IsDBNull(rowData("SchachtNr")), 0, rowData("SchachtNr")), rowData("SchachtText"), CBool(rowData("LetzteSeiteZuerst"))))
                End If
            Next
        Else
            ' Nothing: Also gesamten Inhalt mit Default-Drucker aufbereiten
            objExemplare.Add(New clsExemplarSchachtSteuerung(1, 999, 1, 1, GetDefaultPrinter, 0, "Standard", False))
            ' With no configured rows, every copy goes to the default printer. Page 1 falls in the
            ' first entry and pages 2 to 99999 in the second, because FindSchachtInfo takes the
            ' first match.
            objExemplare.Add(New clsExemplarSchachtSteuerung(1, 999, 2, 99999, GetDefaultPrinter, 0, "Standard", False))
        End If

        tblData.Clear()

        ' Runs after objExemplare exists, because an archive printer is added to it.
        ELOEinstellungenLaden(objDBConnect, RechnerName)
        objDBConnect.Close()
        Exit Sub

Fehler:
        MsgBox(Err.Description)
        Resume Next
    End Sub

    Private Shared Function SqlText(ByVal Wert As String) As String
        ' Doubles each apostrophe so the value stays inside the quoted SQL literal: Büro's becomes
        ' Büro''s.
        Return Replace(Wert, "'", "''")
    End Function

    Public Function RechAbschluß_NettoBetragText() As String
        ' These three read fixed header keys and throw if the template row lacks them.
        Return GetFormKopfdaten("NettoBetragText")
    End Function

    Public Function RechAbschluß_MWSTText() As String
        Return GetFormKopfdaten("MwStText")
    End Function

    Public Function RechAbschluß_BruttoBetragText() As String
        Return GetFormKopfdaten("EndBetragText")
    End Function

    Public Function ELOArchivierungAktiviert() As Boolean
        ' True if archiving runs through the archive printer or through PDF export.
        Return (blnELOArchivierung OrElse blnELOArchivierungÜberPDF)
    End Function
    Public Function ZUGFeRDEnabled() As Boolean
        Return (blnZUGFeRDEnabled)
    End Function
    ''' <summary>
    ''' Reads the switch rows, marked by VonExemplar of -1 or below, for this machine. If there are
    ''' none, it falls back to "$GLOBAL$" and overwrites strRechnerName with it; unlike the tray
    ''' lookup, no user-specific key is tried.
    ''' </summary>
    Public Sub ELOEinstellungenLaden(ByVal objCon As SqlClient.SqlConnection, ByVal RechnerName As String)
        Dim tblData As DataSet
        Dim rowData As Object

        strRechnerName = RechnerName
        If strRechnerName <> "$GLOBAL$" Then
            ' Hier die Qualität abprüfen: Gewählten Rechner abfragen
            tblData = OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1")
            If tblData.Tables(0).Rows.Count = 0 Then
                tblData.Clear()
                strRechnerName = "$GLOBAL$"
                tblData = OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1")
            End If
        Else
            tblData = OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "'" & " AND FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1")
        End If
        ' The PDF, ZUGFeRD and archive-printer settings are cleared before the rows are applied,
        ' so only the switches present now take effect.
        blnELOArchivierungÜberPDF = False
        blnZUGFeRDEnabled = False
        strArchivDrucker = ""

        For Each rowData In tblData.Tables(0).Rows
            ' -1 names the archive printer, -2 turns on archiving through PDF export, and -3 turns
            ' on ZUGFeRD; other negative values are ignored.
            If rowData("VonExemplar") = -1 Then
                If rowData("Drucker").ToString <> "" Then
                    ' ELO-Archivdrucker beim Druckvorgang in ELO ablegen
                    ' oder auch nicht, wenn der Docbox Archiv-Assistenz-Modus aktiviert ist
                    If clsLLDruckDatenEmpfänger.DocboxArchivierung = False AndAlso clsLLDruckDatenEmpfänger.ELOArchivierung Then
                        ' ELO-Archivdrucker zur Liste aller Drucker hinzufügen
                        Dim objArchivSettings As New PrinterSettings
                        objArchivSettings.PrinterName = rowData("Drucker")
                        ' After PrinterName is set, DefaultPageSettings reflects that printer, so
                        ' the entry uses its default paper source for copy 1, pages 1 to 999999.
                        objExemplare.AddELOSchacht(New clsExemplarSchachtSteuerung(1, 1, 1, 999999, objArchivSettings.PrinterName, objArchivSettings.DefaultPageSettings.PaperSource.RawKind, objArchivSettings.DefaultPageSettings.PaperSource.SourceName, False))
                        strArchivDrucker = rowData("Drucker")
                        blnELOArchivierung = True

                    End If
                End If
            ElseIf rowData("VonExemplar") = -2 Then
                blnELOArchivierungÜberPDF = True
            ElseIf rowData("VonExemplar") = -3 Then
                blnZUGFeRDEnabled = True
            End If
        Next
    End Sub

    Friend Sub SetKopfItem(ByVal varWert As Object, ByVal Key As String)
        SetCollectionItem(objFormKopfDaten, varWert, Key)
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes a missing key show up as Err.Number &lt;&gt; 0 instead of an
    ''' exception, and the key is then added. An existing key is removed and re-added only if the
    ''' value differs, because a Collection item cannot be replaced in place.
    ''' </summary>
    Private Sub SetCollectionItem(ByVal objCol As Collection, ByVal varWert As Object, ByVal Key As String)
        On Error Resume Next
        Dim varVorWert As Object
        varVorWert = objCol.Item(Key)
        If Err.Number = 0 Then
            If varVorWert <> varWert Then
                objCol.Remove(Key)
                objCol.Add(varWert, Key)
            End If
        Else
            objCol.Add(varWert, Key)
        End If
    End Sub

    Public Sub New()
        ' Orientation keeps this value; nothing shown here changes it afterwards.
        intOrientation = 1
    End Sub

    Public Function GetDrucker(ByVal Exemplar As Integer, ByVal DruckSeite As Integer) As String
        If FindSchachtInfo(Exemplar, DruckSeite) Then
            Return objCurSchachtInfo.Druckername
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Uses page 1 of the copy, so the first matching entry for that copy decides the page order.
    ''' </summary>
    Public Function LetzteSeiteZuerst(ByVal Exemplar As Integer) As Boolean
        If FindSchachtInfo(Exemplar, 1) Then
            Return objCurSchachtInfo.LetzteSeiteZuerst
        Else
            Return False
        End If
    End Function
    Public Function SchachtNr(ByVal Exemplar As Integer, ByVal DruckSeite As Integer) As Integer
        If FindSchachtInfo(Exemplar, DruckSeite) Then
            Return objCurSchachtInfo.Schacht.SchachtNummer
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Scans the entries in insertion order and stops at the first whose copy range and page range
    ''' both contain the arguments. With the default setup, copy 2 page 1 matches the first entry
    ''' and copy 2 page 3 the second. Returns False if none match.
    ''' </summary>
    Friend Function FindSchachtInfo(ByVal Exemplar As Integer, ByVal DruckSeite As Integer) As Boolean
        ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "=>FindSchachtInfo (" & Exemplar & "," & DruckSeite & ")")
        Schachteinstellungen.Reset()
        Dim objPrinter As clsExemplarSchachtSteuerung

        For Each objPrinter In Schachteinstellungen
            If objPrinter.VonExemplar <= Exemplar And Exemplar <= objPrinter.BisExemplar And objPrinter.VonSeite <= DruckSeite And DruckSeite <= objPrinter.BisSeite Then
                ' Etwas unsauber: Der aktuelle Eintrag ist nun gleich der gefundene
                objCurSchachtInfo = objPrinter
                ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "gefundener Drucker : " & objPrinter.Druckername)
                ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "ermittelter Schacht: " & objPrinter.Schacht.SchachtName)
                ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "FindSchachtInfo liefert True=>")
                Return True
            End If
        Next
        ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "FindSchachtInfo liefert False=>")
        Return False
    End Function

End Class
