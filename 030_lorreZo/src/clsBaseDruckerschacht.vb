' Loads the print setup for one form template from SQL tables and answers questions about it while
' a document prints. LoadDruckForm fills a keyed Collection of header values, one per column of
' the matching template row, and a list of tray entries, each giving a copy range, a page range, a
' printer and a tray. The property getters and setters read and write that Collection by column
' name through SetKopfItem, so LoadDruckForm must run before them or the Collection is Nothing.
' GetDrucker, SchachtNr and LetzteSeiteZuerst look up tray entries through FindSchachtInfo, which
' stores its match in a shared field that they then read. Option Compare Text makes string
' comparisons here case-insensitive, so ".LST" matches ".lst" and "standard" matches "Standard".
Option Compare Text
Imports System.IO
Imports lorreZo.Interfaces
Public Class clsBaseDruckerschacht

    ''' <summary>
    ''' Stored as an integer under the key "PDFWeiterverarbeitung"; the getter falls back to Keine
    ''' when that value cannot be read.
    ''' </summary>
    Public Enum TypPDFErzeugungNachDruck
        Keine = 0
        Automatisch = 1
        MitNachfrage = 2
    End Enum

    Public Property PrinterSettingsGewaehlt As System.Drawing.Printing.PrinterSettings = Nothing
    Public FormNummer As Integer
    Public VorlageNr As Integer
    ''' <summary>
    ''' Tray entries built by LoadDruckForm in query order. FindSchachtInfo scans them in that
    ''' order, so where ranges overlap the earlier entry wins.
    ''' </summary>
    Private objExemplare As clsFormVorlageSchachtSteuerung
    ''' <summary>
    ''' Keys are column names of the template row, and loaded values are stored as their text. The
    ''' exceptions are "DruckÜberLL", added as the integer 0, and values written through
    ''' SetKopfItem, which keep the type passed in. It stays Nothing until a template row is found.
    ''' </summary>
    Friend objFormKopfDaten As Collection
    ''' <summary>
    ''' Set only when FindSchachtInfo finds a match, so after a failed search it still holds the
    ''' previous result.
    ''' </summary>
    Private objCurSchachtInfo As clsExemplarSchachtSteuerung
    Private strRechnerName As String
    Private strWindowsUserName As String
    Private strArchivDrucker As String
    Private blnELOArchivierung As Boolean
    Private blnELOArchivierungÜberPDF As Boolean
    Private blnZUGFeRDEnabled As Boolean
    Private intOrientation As Integer
    ''' <summary>
    ''' The start values 1 and 999999 act as open limits; ResetDruckEingrenzungen restores them.
    ''' </summary>
    Private intDruckVonSeite As Integer = 1
    Private intDruckBisSeite As Integer = 999999
    Private intDruckVonExemplar As Integer = 1
    Private intDruckBisExemplar As Integer = 999999
    Private blnPDFMailMöglich As Boolean
    Public Property Seitenoffset As Integer

    ''' <summary>
    ''' Restores limits wide enough to cover every page and copy number up to 999999.
    ''' </summary>
    Public Sub ResetDruckEingrenzungen()
        intDruckVonSeite = 1
        intDruckBisSeite = 999999
        intDruckVonExemplar = 1
        intDruckBisExemplar = 999999
    End Sub

    ''' <summary>
    ''' Values are stored as given, with no check that VonSeite is less than or equal to BisSeite.
    ''' </summary>
    Public Sub SetSeitenEingrenzungFürDruck(VonSeite As Integer, BisSeite As Integer)
        intDruckVonSeite = VonSeite
        intDruckBisSeite = BisSeite
    End Sub

    Public Sub SetExemplarEingrenzungFürDruck(VonExemplar As Integer, BisExemplar As Integer)
        intDruckVonExemplar = VonExemplar
        intDruckBisExemplar = BisExemplar
    End Sub

    ''' <summary>
    ''' The base version registers only the page offset, under the name "Seitenoffset".
    ''' </summary>
    Public Overridable Sub DruckvariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)
        DatenEmpfänger.SetVariable("Seitenoffset", Seitenoffset, "", False, False)
    End Sub

    Public Property SortierungNachExemplar As Boolean = True

    ''' <summary>
    ''' The setter replaces the whole list. FindSchachtInfo reads through this property, so a
    ''' replaced list takes effect on the next lookup.
    ''' </summary>
    Public Property Schachteinstellungen() As clsFormVorlageSchachtSteuerung
        Get
            Return objExemplare
        End Get
        Set
            objExemplare = Value
        End Set
    End Property

    ''' <summary>
    ''' Fails if the key was never loaded or set, or if nothing has been loaded yet.
    ''' </summary>
    Public Function GetFormKopfdaten(FeldName As String) As String
        GetFormKopfdaten = CStr(Me.objFormKopfDaten(FeldName))
    End Function

    ''' <summary>
    ''' Always 1 unless set elsewhere, because the constructor assigns it and the property has no
    ''' setter.
    ''' </summary>
    Public ReadOnly Property Orientation() As Integer
        Get
            Orientation = intOrientation
        End Get
    End Property

    Public ReadOnly Property ArchivierungÜberPDFExport() As Boolean
        Get
            Return blnELOArchivierungÜberPDF
        End Get
    End Property

    Public ReadOnly Property ArchivDrucker() As String
        Get
            ArchivDrucker = strArchivDrucker
        End Get
    End Property

    ''' <summary>
    ''' Always 0.
    ''' </summary>
    Public ReadOnly Property ArchivDruckerSchacht() As Integer
        Get
            ArchivDruckerSchacht = 0
        End Get
    End Property

    ''' <summary>
    ''' Only the seven listed names are accepted. Each reads the key "MEFont_" plus the name, so
    ''' "Size" reads "MEFont_Size". Any other name shows a message box and returns Nothing.
    ''' </summary>
    Public ReadOnly Property MEFont(ByVal GewünschterWert As String) As Object
        Get
            Select Case GewünschterWert
                Case "Name", "Size", "Bold", "Italic", "Underline", "Strikethrough", "Color"
                    MEFont = Me.objFormKopfDaten("MEFont_" & GewünschterWert)
                Case Else
                    MsgBox("Ungültige Parameterangabe für Mengeneinheit Fontwerte")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' When loaded, this value has been passed through GetDateinameAllgemein.
    ''' </summary>
    Public Property FormatDatei() As String
        Get
            FormatDatei = Me.objFormKopfDaten("Formatdatei")
        End Get
        Set(varWert As String)
            SetKopfItem(varWert, "Formatdatei")
        End Set
    End Property

    Public Property DeckblattDatei() As String
        Get
            DeckblattDatei = Me.objFormKopfDaten("DeckblattDatei")
        End Get
        Set(varWert As String)
            SetKopfItem(varWert, "DeckblattDatei")
        End Set
    End Property

    ''' <summary>
    ''' True only for a non-empty name whose last four characters are ".lst". For example,
    ''' "deck.lst" gives True and "deck.pdf" gives False.
    ''' </summary>
    Public Function LLDeckblattDatei() As Boolean
        LLDeckblattDatei = DeckblattDatei <> "" AndAlso Right(DeckblattDatei, 4) = ".lst"
    End Function

    ''' <summary>
    ''' The Try block turns a missing key, or a Collection that is still Nothing, into an empty
    ''' string.
    ''' </summary>
    Public Property PDFArchivdatei() As String
        Get
            Dim strAntwort As String
            Try
                strAntwort = Me.objFormKopfDaten("PDFArchivdatei")
            Catch ex As Exception
                strAntwort = ""
            End Try
            Return strAntwort
        End Get
        Set(varWert As String)
            SetKopfItem(varWert, "PDFArchivdatei")
        End Set
    End Property

    ''' <summary>
    ''' Reads the key "PDFDateinameMailVersand", which LoadDruckForm passes through
    ''' GetDateinameAllgemein.
    ''' </summary>
    Public Property PDFArchivdateiMailVersand() As String
        Get
            Dim strAntwort As String
            Try
                strAntwort = Me.objFormKopfDaten("PDFDateinameMailVersand")
            Catch ex As Exception
                strAntwort = ""
            End Try
            Return strAntwort
        End Get
        Set(varWert As String)
            SetKopfItem(varWert, "PDFDateinameMailVersand")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the neighbouring PDF properties, this getter has no Try block, so a missing key
    ''' raises an error to the caller.
    ''' </summary>
    Public Property PDFMailBetreff() As String
        Get
            Return Me.objFormKopfDaten("PDFMailBetreff")
        End Get
        Set(varWert As String)
            SetKopfItem(varWert, "PDFMailBetreff")
        End Set
    End Property

    Public Property PDFMailText() As String
        Get
            Dim strAntwort As String
            Try
                strAntwort = Me.objFormKopfDaten("PDFMailText")
            Catch ex As Exception
                strAntwort = ""
            End Try
            PDFMailText = strAntwort
        End Get
        Set(varWert As String)
            SetKopfItem(varWert, "PDFMailText")
        End Set
    End Property

    ''' <summary>
    ''' The stored text is converted with CInt, so "2" gives MitNachfrage. Empty or non-numeric text
    ''' fails the conversion and gives Keine.
    ''' </summary>
    Public Property PDFWeiterverarbeitung() As TypPDFErzeugungNachDruck
        Get
            Dim objPDFGObTyp As TypPDFErzeugungNachDruck
            Try
                objPDFGObTyp = CInt(Me.objFormKopfDaten("PDFWeiterverarbeitung"))
            Catch ex As Exception
                objPDFGObTyp = TypPDFErzeugungNachDruck.Keine
            End Try
            Return objPDFGObTyp
        End Get
        Set(varWert As TypPDFErzeugungNachDruck)
            SetKopfItem(varWert, "PDFWeiterverarbeitung")
        End Set
    End Property

    ''' <summary>
    ''' Computed once by LoadDruckForm from the form type.
    ''' </summary>
    Public ReadOnly Property PDFMailMöglich As Boolean
        Get
            Return blnPDFMailMöglich
        End Get
    End Property

    Public Property AnzahlKopien() As Integer
        Get
            ' Val reads the leading number and gives 0 for empty text. Math.Max then lifts the
            ' result to at least 1, so "" and "0" both give 1 and "3" gives 3.
            AnzahlKopien = Math.Max(Val(Me.objFormKopfDaten("AnzahlKopien")), 1)
        End Get
        Set(varWert As Integer)
            SetKopfItem(varWert, "AnzahlKopien")
        End Set
    End Property

    Public ReadOnly Property BerichtArt() As Integer
        Get
            ' CInt fails on an empty or missing value.
            BerichtArt = CInt(Me.objFormKopfDaten("BerichtArt"))
        End Get
    End Property

    Public Overridable Sub LoadDruckForm(FormNummer As Integer, VorlageNr As Integer)
        ' Uses the current computer's name as the machine key.
        LoadDruckForm(My.Computer.Name, FormNummer, VorlageNr)
    End Sub

    Public Overridable Sub LoadDruckForm(RechnerName As String, FormNummer As Integer, VorlageNr As Integer)
        Dim dtsTemp As New DataSet
        Dim objZeile As DataRow
        Dim objSpalte As DataColumn
        Dim intInter As Integer
        Dim con As SqlClient.SqlConnection
        ' The connection opened here is passed on to ELOEinstellungenLaden and closed at the end
        ' of the method.
        con = New SqlClient.SqlConnection(Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString)
        con.Open()

        Me.VorlageNr = VorlageNr
        Me.FormNummer = FormNummer
        strArchivDrucker = ""
        strRechnerName = RechnerName
        strWindowsUserName = Environment.UserName

        ' From here on, any error shows its message and Resume Next carries on with the following
        ' statement, so loading continues past failed steps.
        On Error GoTo L0
        dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Druck_Formulartypen WHERE FormTypID=" & Me.FormNummer)

        If dtsTemp.Tables(0).Rows.Count > 0 Then
            ' Form types up to 130, plus 140 and 150, always allow mail. For others, the
            ' MailButtonAnzeigen column decides. For example, 100 gives True, while 135 takes the
            ' column's value.
            blnPDFMailMöglich = Not (FormNummer > 130 AndAlso FormNummer <> 140 AndAlso FormNummer <> 150) OrElse CBool(dtsTemp.Tables(0).Rows(0).Item("MailButtonAnzeigen"))
        Else
            ' If no row exists for the form type, mail is allowed.
            blnPDFMailMöglich = True
        End If

        dtsTemp.Clear()
        ' The template number is matched against the FormNummer column and the form type against
        ' FormStatus.
        dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Neu WHERE FormNummer=" & Me.VorlageNr & " AND FormStatus=" & FormNummer)

        If dtsTemp.Tables(0).Rows.Count > 0 Then
            ' A new Collection is made only when a row exists; otherwise the previous Collection,
            ' or Nothing, stays in place.
            objFormKopfDaten = New Collection
            objZeile = dtsTemp.Tables(0).Rows(0)
            intInter = 0
            For Each objSpalte In dtsTemp.Tables(0).Columns
                ' These three columns pass through GetDateinameAllgemein. All other columns are
                ' stored with ToString, so DBNull becomes an empty string.
                If objSpalte.ColumnName = "PDFDateinameMailVersand" Or objSpalte.ColumnName = "Formatdatei" Or objSpalte.ColumnName = "FormatdateiDeckblatt" Then
                    objFormKopfDaten.Add(Belletra.Basis.Variables.GlobalVar.GetDateinameAllgemein(objZeile(objSpalte.ColumnName).ToString), objSpalte.ColumnName)
                Else
                    objFormKopfDaten.Add(objZeile(objSpalte.ColumnName).ToString, objSpalte.ColumnName)
                End If
            Next
            ' A missing template file only triggers a warning; loading goes on.
            If Not File.Exists(objFormKopfDaten.Item("Formatdatei")) Then
                MsgBox("Druckvorlage '" & objFormKopfDaten.Item("Formatdatei") & "' nicht gefunden!", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Critical, "Druckengine")
            End If

            ' If the row itself had a column with this name, Add raises a duplicate-key error,
            ' which goes to the error handler.
            objFormKopfDaten.Add(0, "DruckÜberLL")
        End If

        dtsTemp.Clear()

        ' PadLeft(8) only adds leading spaces to shorter names, so "PC1" becomes "     PC1". Only
        ' the exact name "$GLOBAL$" takes the Else branch.
        If strRechnerName.PadLeft(8) <> "$GLOBAL$" Then
            ' Tray rows are searched from most to least specific: "machine*user", then the machine
            ' alone, then "$GLOBAL$*user", then "$GLOBAL$". Only rows with VonExemplar > 0 are
            ' taken, sorted so FindSchachtInfo scans them by copy and then by page. Single quotes
            ' are doubled to keep them inside the SQL literals.
            dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "*" & Replace(strWindowsUserName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")

            If dtsTemp.Tables(0).Rows.Count = 0 Then
                dtsTemp.Clear()
                dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                If dtsTemp.Tables(0).Rows.Count = 0 Then
                    dtsTemp.Clear()
                    dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & "$GLOBAL$*" & Replace(strWindowsUserName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                    If dtsTemp.Tables(0).Rows.Count = 0 Then
                        dtsTemp.Clear()
                        dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='$GLOBAL$'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                    End If
                End If
            End If
        Else
            ' For the global name, only the plain "$GLOBAL$" rows are read, without a
            ' user-specific step.
            dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
        End If

        objExemplare = New clsFormVorlageSchachtSteuerung
        If dtsTemp.Tables(0).Rows.Count > 0 Then
            For Each objZeile In dtsTemp.Tables(0).Rows
                ' A printer named "Standard" maps to the system default printer with tray 0. In
                ' both branches BisExemplar and VonSeite are raised to at least 1, and a BisSeite
                ' of 0 becomes 99999. For example, a row with copies 1..0 and pages 0..0 becomes
                ' copies 1..1 and pages 1..99999.
                If objZeile("Drucker") = "Standard" Then
                    objExemplare.Add(New clsExemplarSchachtSteuerung(CInt(objZeile("VonExemplar")), Math.Max(objZeile("BisExemplar"), 1), Math.Max(objZeile("VonSeite"), 1), CInt(IIf(objZeile("BisSeite") = 0, 99999, objZeile("BisSeite"))), clsPrinterCollection.GetDefaultPrinter, 0, "Standard", objZeile("LetzteSeiteZuerst")))
                Else
                    ' A null SchachtNr becomes tray 0.
                    objExemplare.Add(New clsExemplarSchachtSteuerung(CInt(objZeile("VonExemplar")), Math.Max(objZeile("BisExemplar"), 1), Math.Max(objZeile("VonSeite"), 1), CInt(IIf(objZeile("BisSeite") = 0, 99999, objZeile("BisSeite"))), objZeile("Drucker"), If(IsDBNull(objZeile.Item("SchachtNr")), 0, objZeile.Item("SchachtNr")), objZeile.Item("SchachtText"), objZeile.Item("LetzteSeiteZuerst")))
                End If
            Next
        Else
            ' Without configured rows, two default-printer entries cover copies 1 to 999: the
            ' first handles page 1 and the second handles pages 2 to 99999.
            objExemplare.Add(New clsExemplarSchachtSteuerung(1, 999, 1, 1, clsPrinterCollection.GetDefaultPrinter, 0, "Standard", False))
            objExemplare.Add(New clsExemplarSchachtSteuerung(1, 999, 2, 99999, clsPrinterCollection.GetDefaultPrinter, 0, "Standard", False))
        End If
        dtsTemp.Clear()

        ' Runs on the still-open connection before it is closed.
        ELOEinstellungenLaden(con, RechnerName)
        con.Close()
        ' Keeps the normal path from running into the error handler.
        Exit Sub
L0:
        MsgBox(Err.Description)
        Resume Next
    End Sub

    Public Function RechAbschluß_NettoBetragText() As String
        Return GetFormKopfdaten("NettoBetragText")
    End Function

    Public Function RechAbschluß_MWSTText() As String
        Return GetFormKopfdaten("MwStText")
    End Function

    Public Function RechAbschluß_BruttoBetragText() As String
        Return GetFormKopfdaten("EndBetragText")
    End Function

    Public Function ELOArchivierungAktiviert() As Boolean
        ' After ELOEinstellungenLaden the PDF flag is False, so the result then depends on
        ' blnELOArchivierung.
        Return blnELOArchivierung OrElse blnELOArchivierungÜberPDF
    End Function

    Public Function ZUGFeRDEnabled() As Boolean
        Return blnZUGFeRDEnabled
    End Function

    ''' <summary>
    ''' Looks up rows with VonExemplar &lt;= -1, kept apart from the positive tray rows. It first
    ''' tries the machine name, then "$GLOBAL$", and strRechnerName keeps whichever name was queried
    ''' last. The caller's connection must already be open.
    ''' </summary>
    Public Sub ELOEinstellungenLaden(objCon As SqlClient.SqlConnection, RechnerName As String)
        Dim dtsTemp As DataSet
        strRechnerName = RechnerName
        If strRechnerName <> "$GLOBAL$" Then
            dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1")
            If dtsTemp.Tables(0).Rows.Count = 0 Then
                dtsTemp.Clear()
                strRechnerName = "$GLOBAL$"
                dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1")
            End If
        Else
            dtsTemp = Belletra.Basis.Datenzugriff.OpenDataset(objCon, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "'" & " AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1")
        End If

        ' After the lookup, PDF archiving and ZUGFeRD are switched off and the archive printer is
        ' cleared.
        blnELOArchivierungÜberPDF = False
        blnZUGFeRDEnabled = False
        strArchivDrucker = ""
    End Sub

    Friend Sub SetKopfItem(varWert As Object, Key As String)
        SetCollectionItem(Me.objFormKopfDaten, varWert, Key)
    End Sub

    ''' <summary>
    ''' A Collection item cannot be replaced in place, so a changed value is removed and added again
    ''' under the same key, which moves it to the end. A failed lookup sets Err.Number, and the
    ''' value is then simply added. Equal values, such as a stored "3" and a new 3, or differently
    ''' cased text, leave the entry unchanged.
    ''' </summary>
    Private Sub SetCollectionItem(objCol As Collection, varWert As Object, Key As String)
        Dim varAlt As Object

        On Error Resume Next
        varAlt = objCol(Key)
        If Err.Number = 0 Then
            If varAlt <> varWert Then
                objCol.Remove(Key)
                objCol.Add(varWert, Key)
            End If
        Else
            objCol.Add(varWert, Key)
        End If
    End Sub

    Public Sub New()
        ' All other state stays empty until LoadDruckForm runs.
        intOrientation = 1
    End Sub

    ''' <summary>
    ''' Defaults to 0, which means no manual override.
    ''' </summary>
    Public Property AnzahlKopienManuell() As Integer

    ''' <summary>
    ''' A manual count above 0 wins; otherwise the stored count applies. For example, manual 0 with
    ''' a stored "2" gives 2, while manual 3 gives 3.
    ''' </summary>
    Overridable ReadOnly Property AnzahlKopienFürDruck As Integer
        Get
            If AnzahlKopienManuell > 0 Then
                Return AnzahlKopienManuell
            Else
                Return AnzahlKopien
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty string when no tray entry covers the copy and page.
    ''' </summary>
    Public Function GetDrucker(Exemplar As Integer, DruckSeite As Integer) As String
        If FindSchachtInfo(Exemplar, DruckSeite) Then
            Return objCurSchachtInfo.Druckername
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Checks only page 1 of the copy, so the entry covering that page decides the setting for the
    ''' whole copy.
    ''' </summary>
    Public Function LetzteSeiteZuerst(Exemplar As Integer) As Boolean
        If FindSchachtInfo(Exemplar, 1) Then
            Return objCurSchachtInfo.LetzteSeiteZuerst
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns 0 when no tray entry matches.
    ''' </summary>
    Public Function SchachtNr(Exemplar As Integer, DruckSeite As Integer) As Integer
        If FindSchachtInfo(Exemplar, DruckSeite) Then
            Return objCurSchachtInfo.Schacht.SchachtNummer
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Bounds are inclusive, and the first entry in list order that covers both the copy and the
    ''' page wins. With the default entries, copy 2 page 1 matches the first entry and page 5
    ''' matches the second.
    ''' </summary>
    Friend Function FindSchachtInfo(Exemplar As Integer, DruckSeite As Integer) As Boolean
        Dim objInfoTemp As clsExemplarSchachtSteuerung
        Schachteinstellungen.Reset()
        For Each objInfoTemp In Schachteinstellungen
            If objInfoTemp.VonExemplar <= Exemplar And Exemplar <= objInfoTemp.BisExemplar And
                objInfoTemp.VonSeite <= DruckSeite And DruckSeite <= objInfoTemp.BisSeite Then
                objCurSchachtInfo = objInfoTemp
                Return True
            End If
        Next
        Return False
    End Function

End Class
