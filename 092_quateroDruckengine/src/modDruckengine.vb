' Module-level helpers for the print engine. They pick the data provider used to design a form
' from its form number, and they convert values between List & Label field types, .NET types and
' DataColumn types. They also keep form templates (Auftrag_Formular_Neu) and their printer tray
' rows (Auftrag_Formular_Druckerschacht_Neu) in step through SQL. Creating or copying a template
' picks the first free number, inserts the template and its tray rows, and then calls
' FormularVorlagenErmitteln to add missing entries to Auftrag_Formular_Vorlagen.
' DruckereinstellungenFürAlleFormulareEintragen builds a list of target templates and hands each
' one to KopiereEinstellungen with a single copy mode. The shared objProgVars is created lazily by
' ProgVars, replaced by SetProgVars and cleared by ResetGlobals.
Option Compare Text
Option Explicit On
Option Infer Off

Imports Quatero.Basis
Imports combit.ListLabel25
Imports System.Data.SqlClient
Imports quatero.DebugOutput
Imports Quatero.Datenbank
Imports Quatero.Basis.App
Imports quatero.Druckengine.Interfaces
Imports System.Windows.Forms
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis

Public Module modDruckengine


#Region " Declarations "
    ''' <summary>
    ''' RechnerName value for tray rows that apply on every computer. Per-machine rows use
    ''' My.Computer.Name instead, and either form can carry a "*" plus the Windows user name as a
    ''' per-user variant.
    ''' </summary>
    Public Const cGlobalesFormular As String = "$GLOBAL$"
    Public Const cDruckerAusEinstellungen As String = "Druckersteuerung aus Einstellungen"
    ''' <summary>
    ''' Shared program settings. Read them through ProgVars so the instance is created on first use.
    ''' </summary>
    Public objProgVars As clsProgVars

    'Druckdaten
    Private Const StatusBlankett As Integer = 10
    ''' <summary>
    ''' Form status codes rise in steps of 10. GetDatenProviderFürEntwurf matches them as ranges,
    ''' and the SQL filters here use FormStatus&lt;=120, &lt;=150 and &lt;&gt;130, so their numeric
    ''' order matters when adding or renumbering codes.
    ''' </summary>
    Private Const StatusAngebot As Integer = 20
    Private Const StatusMaterialBedarf As Integer = 30
    Private Const StatusAuftragBestätigung As Integer = 40
    Private Const StatusLieferschein As Integer = 50
    Private Const StatusAbschlagRechnung As Integer = 60
    Private Const StatusSchlußRechnung As Integer = 70
    Private Const StatusGutschrift As Integer = 80
    Private Const StatusBestellung As Integer = 90
    Private Const KleinteileRechung As Integer = 100
    Private Const KleinteileSammelRechnung As Integer = 110
    Private Const KleinteileWartungRechnung As Integer = 120
    Private Const StatusMahnung As Integer = 130
    Private Const KleinteileArbeitsAuftrag As Integer = 140
    Private Const KleinteileWartungsAuftrag As Integer = 150

    ''' <summary>
    ''' Form numbers in the 1600 block and 6430 are matched directly in GetDatenProviderFürEntwurf's
    ''' Select Case, next to the status codes.
    ''' </summary>
    Private Const cAuftrag_BlankoAufmaß As Integer = 1600
    Public Const cAuftrag_Kalkulationsliste As Integer = 1601
    Public Const cAuftrag_LagerMengenCheck As Integer = 1602
    Public Const cAuftrag_LagerBuchungsProtokoll As Integer = 1603
    Public Const cAuftrag_SollIstAuswertung As Integer = 1605
    Public Const cAuftrag_REBImportNichtVerarbeitbar As Integer = 1606
    Public Const cAuftrag_PreisePrüfenProtokoll As Integer = 1607
    Public Const cKundendienst_Arbeitsauftrag As Integer = 6430

    'Doppelkopien über eine Buchung vornehmen?
    Dim blnUserInit As Boolean = True

    'Modes für KopiereEinstellungen
    Public Const cCopy_Textdaten As Integer = 1
    ''' <summary>
    ''' Copy-mode flags are distinct powers of two. Callers add them together and
    ''' KopiereEinstellungen tests each one with a bitwise And, so several modes can run in one
    ''' call.
    ''' </summary>
    Public Const cCopy_Schachtdaten_lokal As Integer = 2
    Public Const cCopy_Schachtdaten_global As Integer = 4
    Public Const cCopy_Pfaddaten As Integer = 8
    Public Const cCopy_Status As Integer = 32
    Public Const cCopy_Archivdaten_lokal As Integer = 64
    Public Const cCopy_Archivdaten_global As Integer = 128
    ''' <summary>
    ''' Sum 1+2+4+8+64+128 = 207: every copy flag except cCopy_Status (32).
    ''' </summary>
    Public Const cCopy_Vorlage As Integer = cCopy_Textdaten + cCopy_Schachtdaten_lokal + cCopy_Schachtdaten_global + cCopy_Pfaddaten + cCopy_Archivdaten_lokal + cCopy_Archivdaten_global

    ''' <summary>
    ''' Form number of the letter program, which gets its own provider in
    ''' GetDatenProviderFürEntwurf.
    ''' </summary>
    Const Briefprogramm As Integer = 6810
#End Region

    ''' <summary>
    ''' Creates objProgVars on the first call and returns the same instance after that, until
    ''' ResetGlobals or SetProgVars replaces it.
    ''' </summary>
    Function ProgVars() As clsProgVars
        If objProgVars Is Nothing Then
            objProgVars = New clsProgVars

            'Programmcode hieß 43 bei Projektauftrag!!!
            Try
                ' If reading the global ProgID throws, the exception is swallowed and ProgID is
                ' simply not assigned here, but the object is still kept and returned.
                objProgVars.ProgID = Quatero.Basis.App.Globals.ProgID
            Catch ex As Exception

            End Try

        End If

        Return objProgVars

    End Function

    Public Function GetUserName() As String
        ' The OS user name of the running process. KopiereEinstellungen appends it to RechnerName
        ' keys for per-user tray rows.
        Return Environment.UserName
    End Function

    ''' <summary>
    ''' Returns a design-time provider for a form number. Select Case takes the first matching Case,
    ''' so the order of the Case lines decides the result. For example, 30 falls in 10..80 and 100
    ''' falls in 90..120, which gives the Regie provider, while 130 reaches the Mahnung case.
    ''' </summary>
    Public Function GetDatenProviderFürEntwurf(ByVal FormNummer As Integer, ByVal VorlageNr As Integer) As clsBaseLLDatenProvider
        Select Case FormNummer
            Case StatusBlankett To StatusGutschrift 'nur die ersten FormNrn ohne Provider testen
                ' For statuses 10 to 80, a provider registered with clsDruckAllgemein wins. Only
                ' when none is registered is a Projektauftrag provider built.
                Dim obj As Object = clsDruckAllgemein.GetRegisteredDatenproviderFürEntwurf(FormNummer, VorlageNr)
                If obj IsNot Nothing Then
                    Return CType(obj, clsBaseLLDatenProvider)
                Else
                    Return New clsProjektauftragDatenProvider(FormNummer, VorlageNr, Nothing)
                End If

            ' Covers 90 to 120 and 140 to 170, so 130 (StatusMahnung) lies between the two ranges
            ' and falls through to its own case.
            Case StatusBestellung To KleinteileWartungRechnung, KleinteileArbeitsAuftrag To 170
                Return New clsRegieDatenProvider(FormNummer, VorlageNr)

            Case StatusBestellung
                Return Nothing

            Case StatusMahnung
                ' The design-time reminder provider is built from fixed literal arguments, with
                ' Today for both date parameters.
                Return New evrovanMahnungDatenProvider("WORKSTATION-PC29.07.201512:20:54", 106006, "Sachbearbeiter", Today, Today, VorlageNr, Nothing, Nothing, Nothing)

            Case cAuftrag_LagerMengenCheck
                Return New clsProjektauftragLagermengenCheck("123", "123", StatusAngebot, "", VorlageNr, False)

            Case Briefprogramm
                Return New clsBriefProgLLDatenprovider(FormNummer, VorlageNr, Nothing, Nothing, "Briefprogramm")

            Case cAuftrag_SollIstAuswertung
                Return New clsSollIstSummenUebersicht("123", VorlageNr)

            Case cAuftrag_REBImportNichtVerarbeitbar
                Return New clsREBImportNichtVerarbeitbar("123", "123", StatusAuftragBestätigung, "", VorlageNr, Nothing)

            Case cKundendienst_Arbeitsauftrag
                Return New clsKDArbeitsauftragDatenProvider(VorlageNr)

            ' Any form number not matched above, including unknown ones, gets the general provider
            ' with an empty name.
            Case Else
                Return New clsAllgemeinerLLDatenProvider(FormNummer, VorlageNr, Nothing, Nothing, "")

        End Select
    End Function

    'Die Prüfziffer der UBS Kontonummern errechnen
    Public Function UBSPrüfzifferBerechnung(ByVal S As String) As String

        ' Check digit for an account number. A non-empty, non-numeric input returns "0" at once.
        ' An empty input skips that check and goes straight to the table lookup with carry 0.
        Dim PZCol As New Collection

        If S <> "" And Not IsNumeric(S) Then
            Return "0"
        End If

        ' Ten lookup rows, one per possible carry value 0..9. Collection.Item is 1-based, so carry
        ' c reads row c+1.
        PZCol.Add("09468271350")
        PZCol.Add("94682713509")
        PZCol.Add("46827135098")
        PZCol.Add("68271350947")
        PZCol.Add("82713509466")
        PZCol.Add("27135094685")
        PZCol.Add("71350946824")
        PZCol.Add("13509468273")
        PZCol.Add("35094682712")
        PZCol.Add("50946827131")

        ' The recursion starts with carry 0 and the full input string.
        Return CType(SUB_UBSPrüfzifferBerechnung(0, S, PZCol), String)

    End Function

    ''' <summary>
    ''' Handles one digit per call, so the recursion depth equals the length of S. When S is empty,
    ''' the last character of the row chosen by the current carry is the check digit.
    ''' </summary>
    Private Function SUB_UBSPrüfzifferBerechnung(ByVal Übertrag As Integer, ByVal S As String, ByRef PZCol As Collection) As Object

        If S = "" Then
            Return Microsoft.VisualBasic.Right(CType(PZCol.Item(Übertrag + 1), String), 1)
        End If

        ' Takes the first digit d and reads the character at 1-based position d+1 of the current
        ' carry's row. That character becomes the new carry, and the call repeats on the rest of
        ' S.
        Return SUB_UBSPrüfzifferBerechnung(CInt(Mid(CType(PZCol.Item(Übertrag + 1), String), CType(Val(CDbl(Microsoft.VisualBasic.Left(S, 1)) + 1), Integer), 1)), Microsoft.VisualBasic.Mid(S, 2, Len(S)), PZCol)

    End Function
    Public Sub SetProgVars(ByVal P As clsProgVars)
        ' Replaces the shared settings. ProgVars then returns this object without reading ProgID.
        objProgVars = P
    End Sub

    Public Sub ResetGlobals()
        ' Clears the shared settings, so the next ProgVars call builds a fresh instance.
        objProgVars = Nothing
    End Sub

    ''' <summary>
    ''' Points one PrinterSettings object at each installed printer in turn until IsDefaultPrinter
    ''' is true. Returns "" when no printers are installed or none is the default.
    ''' </summary>
    Public Function GetDefaultPrinter() As String
        Dim oDrucker As New System.Drawing.Printing.PrinterSettings

        Dim strPrinter As String

        For Each strPrinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            With oDrucker
                .PrinterName = strPrinter
                If .IsDefaultPrinter Then
                    Return strPrinter
                End If
            End With
        Next

        Return ""
    End Function

    ''' <summary>
    ''' Uses IsNumeric first, so non-numeric text gives 0 instead of an exception. CDbl parses with
    ''' the current culture, so the decimal separator depends on the system settings.
    ''' </summary>
    Friend Function ConvertToDouble(ByVal S As String) As Double
        Try
            If IsNumeric(S) Then
                Return CDbl(S)
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Any text that CDate cannot parse returns the fixed DateSerial fallback instead of throwing.
    ''' </summary>
    Friend Function ConvertToDate(ByVal S As String) As Date
        Try
            Return CDate(S)
        Catch
            Return DateSerial(1899, 1, 1)
        End Try
    End Function
    Friend Function ConvertToBoolean(ByVal S As String) As Boolean
        ' Only "Falsch", "False" and a trimmed "0" count as false. Option Compare Text makes the
        ' comparison case-insensitive, so "false" is also false, while "", "Nein" or "1" are true.
        If S = "Falsch" Or S = "False" Or Trim(S) = "0" Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Turns a List &amp; Label field string into a typed value using the numeric field-type codes.
    ''' Unknown types and text return the string unchanged.
    ''' </summary>
    Friend Function ConvertLLStringToProperTyp(ByVal Wert As String, ByVal LLTyp As LlFieldType) As Object
        Select Case LLTyp
            Case 134217728 'NUMERIC
                Return ConvertToDouble(Wert)
            Case 67108866, 67108864 'SYSTEM_DATE, USER_DATE
                Return ConvertToDate(Wert)
            Case 33554432 'BOOLEAN
                Return ConvertToBoolean(Wert)
            Case 268435456 'TEXT
                Return Wert
            Case Else
                Return Wert
        End Select
    End Function

    ''' <summary>
    ''' Must stay consistent with ConvertLLStringToProperTyp: the same codes map to Double,
    ''' DateTime, Boolean and String, and unknown codes map to String.
    ''' </summary>
    Friend Function ConvertLLTypToSystemTyp(ByVal LLTyp As LlFieldType) As System.Type
        Select Case LLTyp
            Case 134217728 'NUMERIC
                Return System.Type.GetType("System.Double")
            Case 67108866, 67108864 'SYSTEM_DATE, USER_DATE
                Return System.Type.GetType("System.DateTime")
            Case 33554432 'BOOLEAN
                Return System.Type.GetType("System.Boolean")
            Case 268435456 'TEXT
                Return System.Type.GetType("System.String")
            Case Else
                Return System.Type.GetType("System.String")
        End Select
    End Function


    ''' <summary>
    ''' Reverse mapping from a DataColumn's .NET type name to a List &amp; Label field type. All
    ''' integer and floating types map to numeric, and any unlisted type falls back to text.
    ''' </summary>
    Friend Function DBDatentypToLLDatenTyp(ByVal C As DataColumn) As LlFieldType
        Select Case C.DataType.ToString
            Case "System.Boolean"
                Return 33554432
            Case "System.Byte", "System.Decimal", "System.Double", "System.Int16", "System.Int32", "System.Int64", _
                "System.Single", "System.UInt", "System.UInt16", "System.UInt32", "System.UInt64"
                Return 134217728
            Case "System.DateTime"
                Return 67108866
            Case "System.String"

                ' Strings become text whatever their MaxLength, so long and short columns get the
                ' same type.
                If C.MaxLength >= 4000 Then
                    Return 268435456 'TEXT
                Else
                    Return 268435456 'TEXT
                End If

            Case Else
                ' &H10000000 is the same text code, 268435456, written in hex.
                Return &H10000000 '268435456
        End Select

    End Function

    ''' <summary>
    ''' Sets FormatDatei on the templates with status up to 120. The "0=VorlageNr" term makes
    ''' VorlageNr 0 update every such template, while any other value updates only that form number.
    ''' Single quotes in the value are doubled for the SQL literal, and the caller's connection must
    ''' already be open.
    ''' </summary>
    Sub FormatdateiEintragen(ByVal objCon As SqlConnection, ByVal FormatDatei As String, ByVal VorlageNr As Integer)
        Dim objCmd As New SqlCommand

        With objCmd
            .CommandType = CommandType.Text
            .Connection = objCon
            .CommandText = "UPDATE Auftrag_Formular_Neu SET FormatDatei='" & FormatDatei.Replace("'", "''") & _
                                       "' WHERE Formstatus<=120 AND (FormNummer=" & VorlageNr & " OR 0=" & VorlageNr & ")"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as FormatdateiEintragen, but for the Absender column. The parameter named
    ''' FormatDatei carries the sender text.
    ''' </summary>
    Sub AbsenderEintragen(ByVal objCon As SqlConnection, ByVal FormatDatei As String, ByVal VorlageNr As Integer)
        Dim objCmd As New SqlCommand

        With objCmd
            .CommandType = CommandType.Text
            .Connection = objCon
            .CommandText = "UPDATE Auftrag_Formular_Neu SET Absender='" & FormatDatei.Replace("'", "''") & _
                                       "' WHERE Formstatus<=120 AND (FormNummer=" & VorlageNr & " OR 0=" & VorlageNr & ")"
            .ExecuteNonQuery()
        End With

    End Sub

    Public Sub FormularVorlageUmbenennen(ByVal FormTypID As Integer, ByVal VorlagNr As Integer, ByVal NeueVorlagenBez As String)
        ' FormTypID 0 renames the template number under every status up to 150 except 130. Any
        ' other value renames it only under that one status.
        If FormTypID = 0 Then
            quatero.Basis.Datenbank.SqlConnect.RunSql("UPDATE Auftrag_Formular_Neu SET VorlagenBez='" & _
                                                                Replace(NeueVorlagenBez, "'", "''") & _
                                                                "' WHERE FormNummer=" & VorlagNr & " AND FormStatus<=150 AND FormStatus<>130")
        Else
            quatero.Basis.Datenbank.SqlConnect.RunSql("UPDATE Auftrag_Formular_Neu SET VorlagenBez='" & _
                                                                Replace(NeueVorlagenBez, "'", "''") & _
                                                                "' WHERE FormNummer=" & VorlagNr & " AND FormStatus=" & FormTypID)

        End If
    End Sub

    ''' <summary>
    ''' Picks the first free template number at or above MinVorlageNr for one status. It inserts the
    ''' template and two global tray rows, then registers the number in Auftrag_Formular_Vorlagen.
    ''' The new number comes back through intNeueVorlageID.
    ''' </summary>
    Public Function FormularVorlageAnlegen(ByVal FormTypID As Integer, ByRef intNeueVorlageID As Integer, _
                                Optional ByVal BerichtArt As LlProject = LlProject.List, _
                                Optional ByVal MinVorlageNr As Integer = 1) As Boolean
        Dim DSTemp As DataSet
        Dim objCmd As New SqlCommand

        'Vorlagenummern ab MinVorlageNr ermitteln
        DSTemp = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, _
                                "SELECT * FROM Auftrag_Formular_Neu " & _
                                    "WHERE FormNummer >=" & MinVorlageNr & " AND FormStatus=" & FormTypID & " ORDER BY FormNummer")

        'Erste Lücke zwischen Vorlagennummern suchen. Ist die Lückesuche beendet, ist intNeueVorlageID gleich der neuen Vorlagennummer, z.B.
        '2,4,5: bei 3 hört die Zählung auf, 3 wird intNeueVorlageID zugewiesen
        intNeueVorlageID = MinVorlageNr
        ' Relies on ORDER BY FormNummer. With no rows the result is MinVorlageNr itself, and with
        ' contiguous numbers 1,2,3 and MinVorlageNr 1 the loop ends and the result is 4.
        For Each r As DataRow In DSTemp.Tables(0).Rows
            If r("FormNummer") <> intNeueVorlageID Then Exit For
            intNeueVorlageID += 1
        Next

        'neue Zeile dort einfügen
        quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Neu (FormNummer,FormStatus,Berichtart,VorlagenBez) " & _
                                "VALUES(" & intNeueVorlageID & "," & FormTypID & "," & BerichtArt & ",'" & intNeueVorlageID & ". Vorlage')")

        'Einträge in Druckerdatenbank erzeugen
        DSTemp = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE FormNummer =" & intNeueVorlageID & " AND FormStatus=" & FormTypID)

        ' Tray rows are created only if none exist yet for this number and status, so an existing
        ' setup is never duplicated.
        If DSTemp.Tables(0).Rows.Count = 0 Then
            DSTemp = Nothing
            With objCmd
                .Connection = quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu
                ' The command is run twice with different parameter values. This gives one global
                ' row for page 1 and one for pages 2 to 9999, both for copies 1 to 99 on the
                ' 'Standard' printer.
                .CommandText = "INSERT INTO Auftrag_Formular_Druckerschacht_Neu (RechnerName,FormNummer,FormStatus,VonExemplar,BisExemplar,VonSeite,BisSeite,Drucker,SchachtText,SchachtNr,LetzteSeiteZuerst) VALUES ('" & cGlobalesFormular & "'," & intNeueVorlageID & "," & FormTypID & ",1,99,@VonSeite,@BisSeite,'Standard','Standard',0,0)"
                .Parameters.Add("@VonSeite", SqlDbType.Int)
                .Parameters.Add("@BisSeite", SqlDbType.Int)
                .Parameters("@VonSeite").Value = 1
                .Parameters("@BisSeite").Value = 1
                .ExecuteNonQuery()
                .Parameters("@VonSeite").Value = 2
                .Parameters("@BisSeite").Value = 9999
                .ExecuteNonQuery()
            End With
        End If
        DSTemp = Nothing

        ' Adds an Auftrag_Formular_Vorlagen entry for the new number if one is missing.
        FormularVorlagenErmitteln()

        ' Returns True on every path that reaches the end.
        Return True

    End Function

    ''' <summary>
    ''' Copies a template, possibly to another status, under the first free number for the target
    ''' status. The new number comes back through intNeueZielVorlageNr.
    ''' </summary>
    Public Function FormularVorlageKopieren(ByVal QuellFormStatus As Integer, _
                                    ByVal ZielFormStatus As Integer, _
                                    ByVal QuellVorlageNr As Integer, _
                                    ByRef intNeueZielVorlageNr As Integer, _
                                    Optional ByVal MinVorlageNr As Integer = 1) As Boolean
        Dim DSTemp As DataSet
        Dim objCmd As New SqlCommand

        'Vorlagenummern ab MinVorlageNr ermitteln
        DSTemp = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, _
                                "SELECT * FROM Auftrag_Formular_Neu " & _
                                    "WHERE FormNummer >=" & MinVorlageNr & " AND FormStatus=" & ZielFormStatus & " ORDER BY FormNummer")

        'Erste Lücke zwischen Vorlagennummern suchen. Ist die Lückesuche beendet, ist intNeueZielVorlageNr gleich der neuen Vorlagennummer, z.B.
        '2,4,5: bei 3 hört die Zählung auf, 3 wird intNeueZielVorlageNr zugewiesen
        intNeueZielVorlageNr = MinVorlageNr
        For Each r As DataRow In DSTemp.Tables(0).Rows
            If r("FormNummer") <> intNeueZielVorlageNr Then Exit For
            intNeueZielVorlageNr += 1
        Next

        'neue Zeile dort einfügen
        quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Neu (FormNummer,FormStatus,Formatdatei,PDFArchivDatei,Absender,Kopftext,ProjektText,BauherrText,GewerkText,AngebotNrText,ProjektNrText,KundenNrText,SachbearbeiterText,DatumText,ÜberschriftText,BetreffText,Anschrift,BetreffTexte,NettoBetragText,MwStText,EndBetragText,Übertrag,FussZeile1,FussZeile2,FussZeile3,KopfZeile1,KopfZeile2,KopfZeile3,AnzahlKopien,AllgemeinSchlussText,BerichtArt,MEFont_Name,MEFont_Size,MEFont_Bold,MEFont_Italic,MEFont_Underline,MEFont_Strikethrough,MEFont_Color,MengenEinheitFormat,DeckblattDatei,VorlagenBez,PDFWeiterverarbeitung,PDFDateinameMailVersand,PDFMailBetreff,PDFMailText) " & _
                                   "SELECT " & intNeueZielVorlageNr & " AS FormNummer," & ZielFormStatus & " AS FormStatus,FormatDatei,PDFArchivDatei,Absender,Kopftext,ProjektText,BauherrText,GewerkText,AngebotNrText,ProjektNrText,KundenNrText,SachbearbeiterText,DatumText,ÜberschriftText,BetreffText,Anschrift,BetreffTexte,NettoBetragText,MwStText,EndBetragText,Übertrag,FussZeile1,FussZeile2,FussZeile3,KopfZeile1,KopfZeile2,KopfZeile3,AnzahlKopien,AllgemeinSchlussText,BerichtArt,MEFont_Name,MEFont_Size,MEFont_Bold,MEFont_Italic,MEFont_Underline,MEFont_Strikethrough,MEFont_Color,MengenEinheitFormat,DeckblattDatei,'" & intNeueZielVorlageNr & ". Vorlage' AS VorlagenBez,PDFWeiterverarbeitung,PDFDateinameMailVersand,PDFMailBetreff,PDFMailText " & _
                                    "FROM Auftrag_Formular_Neu WHERE FormNummer=" & QuellVorlageNr & " AND FormStatus=" & QuellFormStatus)

        'Einträge in Druckerdatenbank erzeugen
        DSTemp = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE FormNummer =" & intNeueZielVorlageNr & " AND FormStatus=" & ZielFormStatus)
        ' When the new number has no tray rows yet, all of the source's tray rows are copied,
        ' global and per-machine alike, with only FormNummer and FormStatus replaced.
        If DSTemp.Tables(0).Rows.Count = 0 Then
            DSTemp = Nothing
            quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Druckerschacht_Neu (RechnerName,FormNummer,FormStatus,VonExemplar,BisExemplar,VonSeite,BisSeite,Drucker,SchachtText,SchachtNr,LetzteSeiteZuerst) " & _
                                    "SELECT RechnerName," & intNeueZielVorlageNr & " AS FormNummer," & ZielFormStatus & " AS FormStatus,VonExemplar,BisExemplar,VonSeite,BisSeite,Drucker,SchachtText,SchachtNr,LetzteSeiteZuerst " & _
                                    "FROM Auftrag_Formular_Druckerschacht_Neu WHERE FormNummer=" & QuellVorlageNr & " AND FormStatus = " & QuellFormStatus)

        End If
        DSTemp = Nothing

        ' Registers the new number in Auftrag_Formular_Vorlagen, the same way
        ' FormularVorlageAnlegen does.
        FormularVorlagenErmitteln()

        Return True

    End Function

    ''' <summary>
    ''' Spreads the settings of one source template (QuellStatus/QuellVorlage) to other templates
    ''' with status up to 120. It first builds a target list from the flags, then calls
    ''' KopiereEinstellungen once per target with exactly one copy mode. The optional ProgressBar
    ''' shows progress.
    ''' </summary>
    Public Sub DruckereinstellungenFürAlleFormulareEintragen(ByVal QuellStatus As Integer, ByVal QuellVorlage As Integer, ByVal GlobaleEinstellung As Boolean, ByVal AProgressBar As ProgressBar, ByVal TexteKopieren As Boolean, ByVal ArchivDruckerKopieren As Boolean, ByVal NurInGleicheVorlageNrÜbernehmen As Boolean, ByVal FürAlleVorlagenÜbernehmen As Boolean)
        Dim daTemp As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
        Dim dtTemp As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
        Dim DSFormulare As DataSet
        Dim colQuellDaten As Collection
        Dim colZielDaten As Collection
        Dim i As Integer
        Dim lngProgressAnzahl As Integer

        dtTemp = daTemp.GetDataByFormNrVorlageNr(QuellStatus, QuellVorlage)

        ' TypeName returns "Nothing" for a null reference, so this block runs only when a progress
        ' bar was passed.
        If TypeName(AProgressBar) <> "Nothing" Then
            'Anzahlermitteln
            DSFormulare = quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT COUNT(FormStatus) AS Anzahl " & _
                                    "FROM Auftrag_Formular_Druckerschacht_Neu WHERE Formstatus<=120 GROUP BY FormNummer,FormStatus")
            ' The progress total is the number of distinct (FormNummer, FormStatus) groups among
            ' tray rows with status up to 120, not the size of the target list built below.
            lngProgressAnzahl = DSFormulare.Tables(0).Rows.Count
            DSFormulare = Nothing
        End If

        'Liste der Status und Vorlagennummern zusammenstellen, die berücksichtigt werden sollen
        DSFormulare = quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM Auftrag_Formular_Neu " & _
                                "WHERE FormStatus<=120 AND FormNummer>=1")
        ' Each entry is a nested Collection keyed "FormNummer" and "FormStatus". This list is read
        ' back by key in the loop below.
        colQuellDaten = New Collection
        Dim nt As DataRow

        For Each nt In DSFormulare.Tables(0).Rows
            'Beispiele:
            ' QuellStatus  QuellVorlage    TotalKopie    numTarget     NurGleicheNrKopieren    demnach       bedingung nicht
            '    40         1002            false            2002            false
            '    40         1002            false            1002            true
            '    40         1002            true             2002            true                  1,2
            '    40         1002            true             1002            false

            If FürAlleVorlagenÜbernehmen Then
                ' For source 40/1002 with ArchivDruckerKopieren, every other template qualifies,
                ' for example 50/2002. Without it, only templates of status 40 with another number
                ' qualify, so 40/2002 is included and 50/1002 is not.
                If (ArchivDruckerKopieren AndAlso Not (CInt(nt("FormStatus")) = QuellStatus AndAlso CInt(nt("FormNummer")) = QuellVorlage)) OrElse _
                    (Not ArchivDruckerKopieren AndAlso CInt(nt("FormStatus")) = QuellStatus AndAlso CInt(nt("FormNummer")) <> QuellVorlage) Then
                    colZielDaten = New Collection
                    colZielDaten.Add(CInt(nt("FormNummer")), "FormNummer")
                    colZielDaten.Add(CInt(nt("FormStatus")), "FormStatus")
                    colQuellDaten.Add(colZielDaten)
                End If
            Else
                ' AndAlso binds tighter than OrElse. When NurInGleicheVorlageNrÜbernehmen is False
                ' every row is taken, including the source. When it is True only rows with the
                ' same number and another status are taken, for example 50/1002 for source
                ' 40/1002.
                If Not NurInGleicheVorlageNrÜbernehmen OrElse CInt(nt("FormNummer")) = QuellVorlage AndAlso CInt(nt("FormStatus")) <> QuellStatus Then
                    colZielDaten = New Collection
                    colZielDaten.Add(CInt(nt("FormNummer")), "FormNummer")
                    colZielDaten.Add(CInt(nt("FormStatus")), "FormStatus")
                    colQuellDaten.Add(colZielDaten)
                End If
            End If
        Next

        If TypeName(AProgressBar) <> "Nothing" Then
            AProgressBar.Value = 0
            AProgressBar.Visible = True
        End If

        i = 0

        DSFormulare = Nothing

        ' Collection indexes are 1-based, so i is incremented before Item(i) is read.
        Do While i < colQuellDaten.Count
            i += 1
            colZielDaten = CType(colQuellDaten.Item(i), Collection)
            If TypeName(AProgressBar) <> "Nothing" Then
                ' KleinteileRechung has the value 100, so the bar runs from 0 to 100. With 40
                ' counted groups and i = 10 it shows 25, and once i reaches the total it stays at
                ' 100.
                AProgressBar.Value = IIf(i < lngProgressAnzahl, KleinteileRechung * i / lngProgressAnzahl, KleinteileRechung)
                AProgressBar.Refresh()
            End If

            ' Skips the source template itself, which the selection above can include.
            If CBool(colZielDaten.Item("FormStatus") <> QuellStatus Or _
                     colZielDaten.Item("FormNummer") <> QuellVorlage) Then
                ' Only one mode is copied per target. Texts win over everything else, then archive
                ' rows are chosen over tray rows, and GlobaleEinstellung picks the global or the
                ' per-machine variant.
                If TexteKopieren Then
                    'Textdaten kopieren
                    KopiereEinstellungen(QuellStatus, QuellVorlage, cCopy_Textdaten, CType(colZielDaten.Item("FormStatus"), Integer), CType(colZielDaten.Item("FormNummer"), Integer))

                Else
                    If ArchivDruckerKopieren Then
                        If GlobaleEinstellung Then
                            KopiereEinstellungen(QuellStatus, QuellVorlage, cCopy_Archivdaten_global, CType(colZielDaten.Item("FormStatus"), Integer), CType(colZielDaten.Item("FormNummer"), Integer))
                        Else
                            KopiereEinstellungen(QuellStatus, QuellVorlage, cCopy_Archivdaten_lokal, CType(colZielDaten.Item("FormStatus"), Integer), CType(colZielDaten.Item("FormNummer"), Integer))

                        End If
                    Else
                        If GlobaleEinstellung Then
                            KopiereEinstellungen(QuellStatus, QuellVorlage, cCopy_Schachtdaten_global, CType(colZielDaten.Item("FormStatus"), Integer), CType(colZielDaten.Item("FormNummer"), Integer))
                        Else
                            KopiereEinstellungen(QuellStatus, QuellVorlage, cCopy_Schachtdaten_lokal, CType(colZielDaten.Item("FormStatus"), Integer), CType(colZielDaten.Item("FormNummer"), Integer))

                        End If
                    End If

                End If
            End If
        Loop

        DSFormulare = Nothing

        ' Hides the bar again after the loop.
        If AProgressBar IsNot Nothing Then
            AProgressBar.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies parts of one template's settings to another. Each enabled flag group runs as its own
    ''' block, in this order: texts and paths, then tray rows, then archive rows. A missing target
    ''' template row is created when texts or paths are copied.
    ''' </summary>
    Public Sub KopiereEinstellungen(ByVal QuellStatus As Integer, ByVal QuellVorlage As Integer, ByVal Kopiermodus As Integer, ByVal ZielStatus As Integer, ByVal ZielVorlage As Integer)

        ' The local machine name used as RechnerName for per-machine rows.
        Dim strComputerName As String = My.Computer.Name

        'Textdaten laden
        If (Kopiermodus And cCopy_Textdaten) <> 0 Or (Kopiermodus And cCopy_Pfaddaten) <> 0 Then
            Dim daQuell As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
            Dim ptrQuell As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Dim ptrZiel As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
            Dim ntZiel As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow
            Dim ntQuell As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow

            ' Arguments are passed as (status, number). Only the first row of each result is used.
            ptrQuell = daQuell.GetDataByFormVorlageNr(QuellStatus, QuellVorlage)
            ptrZiel = daQuell.GetDataByFormVorlageNr(ZielStatus, ZielVorlage)

            ' Without a source template row, neither texts nor paths are copied.
            If ptrQuell.Rows.Count > 0 Then

                ntQuell = CType(ptrQuell.Rows.Item(0), tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow)

                ' The target template does not exist yet, so a row with empty or zero defaults is
                ' added and filled below.
                If ptrZiel.Rows.Count = 0 Then
                    'Vorlage gibt es noch nicht
                    ntZiel = ptrZiel.AddAuftrag_Formular_NeuRow(ZielVorlage, ZielStatus, "", "", "", "", "", "", "", "", "", "", _
                                                            "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                                            "", "", "", 1, "", 0, "", 0, False, False, False, False, 0, "", "", "", _
                                                            "", "", "", "", "", "", "", "", "", 0, "", "", "")

                Else
                    ntZiel = CType(ptrZiel.Rows.Item(0), tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow)
                End If

                ' Copies only the text fields listed here plus BerichtArt. Other text columns of
                ' the target keep their values.
                If (Kopiermodus And cCopy_Textdaten) <> 0 Then
                    With ntZiel

                        'Textdaten
                        .Absender = ntQuell.Absender
                        .Kopftext = ntQuell.Kopftext
                        .ÜberschriftText = ntQuell.ÜberschriftText
                        .GewerkText = ntQuell.GewerkText
                        .AngebotNrText = ntQuell.AngebotNrText
                        .ProjektNrText = ntQuell.ProjektNrText
                        .KundenNrText = ntQuell.KundenNrText
                        .SachbearbeiterText = ntQuell.SachbearbeiterText
                        .DatumText = ntQuell.DatumText
                        .NettoBetragText = ntQuell.NettoBetragText
                        .MwStText = ntQuell.MwStText
                        .EndBetragText = ntQuell.EndBetragText

                        'Sonstiges
                        .AllgemeinSchlussText = ntQuell.AllgemeinSchlussText
                        .BerichtArt = ntQuell.BerichtArt
                    End With
                End If

                ' Copies the format file and the number of copies.
                If (Kopiermodus And cCopy_Pfaddaten) <> 0 Then
                    With ntZiel
                        'Pfade
                        .Formatdatei = ntQuell.Formatdatei
                        .AnzahlKopien = ntQuell.AnzahlKopien
                        .PDFArchivDatei = .PDFArchivDatei
                        .PDFDateinameMailVersand = .PDFDateinameMailVersand
                    End With
                End If

                ' Writes the new or changed target row back through the table adapter.
                daQuell.Update(ntZiel)

            End If

        End If

        'Schachtdaten
        If (Kopiermodus And cCopy_Schachtdaten_lokal) <> 0 Or (Kopiermodus And cCopy_Schachtdaten_global) <> 0 Then
            ' Tray copy: first deletes the target's rows for the chosen scope, then appends the
            ' source's rows of the same scope to the freshly loaded target table and saves them.
            ' Deleting first keeps rows from doubling up when the copy runs again.
            Dim daQuell As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
            Dim DSQuell As DataSet
            Dim ptrZiel As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
            Dim strSQL As String
            Dim ntQuell As DataRow

            ' Quotes are doubled because the name goes into the SQL text, where it forms keys such
            ' as machine*user.
            Dim strUName As String = GetUserName().Replace("'", "''")

            'gewünschten Vorlagendatensatz löschen
            If (Kopiermodus And cCopy_Schachtdaten_lokal) <> 0 Then
                quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Druckerschacht_Neu " & _
                                    "WHERE FormNummer=" & ZielVorlage & " AND FormStatus=" & ZielStatus & " AND (RechnerName='" & strComputerName & "' OR RechnerName='" & strComputerName & "*" & strUName & "')")

            End If
            ' The global scope removes both the plain global rows and the current user's global
            ' rows.
            If (Kopiermodus And cCopy_Schachtdaten_global) <> 0 Then
                quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Druckerschacht_Neu " & _
                                    "WHERE FormNummer=" & ZielVorlage & " AND FormStatus=" & ZielStatus & " AND (RechnerName='" & cGlobalesFormular & "' OR RechnerName='" & cGlobalesFormular & "*" & strUName & "')")

            End If

            'Sammlungsvariable anlegen
            ptrZiel = daQuell.GetDataByFormNrVorlageNr(ZielStatus, ZielVorlage)
            ' Each enabled scope adds its RechnerName tests followed by " OR ", and the closing
            ' "1=0" keeps the trailing OR valid. With only the local flag set, the filter becomes
            ' (RechnerName='PC' OR RechnerName='PC*user' OR 1=0), with PC and user standing for
            ' the machine and user names.
            strSQL = "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu " & _
                    "WHERE FormNummer=" & QuellVorlage & " AND FormStatus=" & QuellStatus & " AND (" & _
                    CType(IIf((Kopiermodus And cCopy_Schachtdaten_lokal) <> 0, "RechnerName='" & strComputerName & "' OR RechnerName='" & strComputerName & "*" & strUName & "' OR ", ""), String) & _
                    CType(IIf((Kopiermodus And cCopy_Schachtdaten_global) <> 0, "RechnerName='" & cGlobalesFormular & "' OR RechnerName='" & cGlobalesFormular & "*" & strUName & "' OR ", ""), String) & _
                    "1=0)"
            DSQuell = quatero.Basis.Datenbank.SqlConnect.OpenDataset(strSQL)
            For Each ntQuell In DSQuell.Tables(0).Rows
                ' Rows keep the source's RechnerName, so per-machine and per-user rows stay tied
                ' to the same machine and user. A NULL SchachtNr becomes 0.
                ptrZiel.AddAuftrag_Formular_Druckerschacht_NeuRow(CType(ntQuell!Rechnername, String), ZielVorlage, ZielStatus, _
                                                                     CType(ntQuell!VonExemplar, Short), CType(ntQuell!BisExemplar, Short), _
                                                                     CType(ntQuell!VonSeite, Integer), CType(ntQuell!BisSeite, Integer), _
                                                                     CType(ntQuell!Drucker, String), CType(ntQuell!SchachtText, String), _
                                                                    CType(IIf(IsDBNull(ntQuell.Item("SchachtNr")), 0, ntQuell.Item("SchachtNr")), Integer), _
                                                                    CType(ntQuell.Item("LetzteSeiteZuerst"), Boolean), _
                                                                     CType(ntQuell.Item("BemerkungAufKopie"), Boolean))
            Next

            'Update
            daQuell.Update(ptrZiel)

        End If

        'Archivdaten
        If (Kopiermodus And cCopy_Archivdaten_lokal) <> 0 Or (Kopiermodus And cCopy_Archivdaten_global) <> 0 Then
            ' Archive rows are tray rows with VonExemplar of -1 or lower. This block deletes and
            ' copies the rows for this machine and the global rows together, whichever of the two
            ' archive flags is set, and per-user rows are not included.
            Dim daQuell As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
            Dim DSQuell As DataSet
            Dim ptrZiel As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
            Dim ntQuell As DataRow

            'gewünschten Vorlagendatensatz löschen
            quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Druckerschacht_Neu " & _
                                    "WHERE FormNummer=" & ZielVorlage & " AND FormStatus=" & ZielStatus & " AND VonExemplar<=-1 AND (RechnerName='" & My.Computer.Name & "' OR RechnerName='" & cGlobalesFormular & "')")

            'Sammlungsvariable anlegen
            ptrZiel = daQuell.GetDataByFormNrVorlageNr(ZielStatus, ZielVorlage)
            DSQuell = quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM Auftrag_Formular_Druckerschacht_Neu " & _
                    "WHERE VonExemplar<=-1 AND FormNummer=" & QuellVorlage & " AND FormStatus=" & QuellStatus & " AND (RechnerName='" & strComputerName & "' OR RechnerName='" & cGlobalesFormular & "')")
            ' Copies the selected archive rows to the target with the same field mapping as the
            ' tray copy above.
            For Each ntQuell In DSQuell.Tables(0).Rows
                ptrZiel.AddAuftrag_Formular_Druckerschacht_NeuRow(CType(ntQuell!Rechnername, String), ZielVorlage, ZielStatus, _
                                                                     CType(ntQuell!VonExemplar, Short), CType(ntQuell!BisExemplar, Short), _
                                                                     CType(ntQuell!VonSeite, Integer), CType(ntQuell!BisSeite, Integer), _
                                                                     CType(ntQuell!Drucker, String), CType(ntQuell!SchachtText, String), _
                                                                     CType(IIf(IsDBNull(ntQuell.Item("SchachtNr")), 0, ntQuell.Item("SchachtNr")), Integer), _
                                                                     CType(ntQuell.Item("LetzteSeiteZuerst"), Boolean), _
                                                                     CType(ntQuell.Item("BemerkungAufKopie"), Boolean))
            Next

            'Update
            daQuell.Update(ptrZiel)

        End If

    End Sub

    Public Function SchachteinstellungenÜbernehmen(ByVal QuellFormStatus As Integer, ByVal ZielFormStatus As Integer, ByVal QuellVorlageNr As Integer, Optional ByVal ZielVorlageNr As Integer = 0) As Boolean
        Dim objCmd As SqlCommand = New SqlCommand

        Dim da As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
        Dim pt As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable
        Dim dt As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuRow
        pt = da.GetDataByFormNrVorlageNr(QuellFormStatus, QuellVorlageNr)
        For Each dt In pt.Rows

        Next

        Return True
    End Function

    ''' <summary>
    ''' The LEFT JOIN with HAVING ... Is Null finds template numbers that have no row in
    ''' Auftrag_Formular_Vorlagen. One "n. Vorlage" entry is inserted per number, shared by all
    ''' statuses that use it.
    ''' </summary>
    Public Sub FormularVorlagenErmitteln()
        Dim DSTemp As DataSet
        Dim r As DataRow
        Dim DSTempNew As DataSet

        DSTemp = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, "SELECT Auftrag_Formular_Neu.FormNummer FROM Auftrag_Formular_Neu LEFT JOIN " & _
                                "Auftrag_Formular_Vorlagen ON Auftrag_Formular_Neu.FormNummer = Auftrag_Formular_Vorlagen.FormularNr GROUP BY Auftrag_Formular_Neu.FormNummer, " & _
                                "Auftrag_Formular_Vorlagen.FormularNr HAVING (Auftrag_Formular_Vorlagen.FormularNr Is Null)")

        For Each r In DSTemp.Tables(0).Rows
            quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Vorlagen(FormularNr,FormularText) VALUES(" & r("FormNummer") & ",'" & r("FormNummer") & ". Vorlage')")
        Next

        DSTemp = Nothing
        DSTempNew = Nothing

    End Sub

    ''' <summary>
    ''' Deletes the tray rows before the template row, so no tray rows are left behind for a removed
    ''' template. Returns True on every path that reaches the end.
    ''' </summary>
    Public Function FormularVorlageLöschen(ByVal FormTypID As Integer, ByVal Vorlage As Integer) As Boolean

        quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Druckerschacht_Neu " & _
                                "WHERE FormNummer=" & Vorlage & " AND FormStatus=" & FormTypID)
        quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Neu " & _
                            "WHERE FormNummer=" & Vorlage & " AND FormStatus=" & FormTypID)

        Return True

    End Function

    ''' <summary>
    ''' Fills NULL or empty VorlagenBez with the number followed by ".Vorlage" (no space), which
    ''' differs from the "n. Vorlage" text written elsewhere.
    ''' </summary>
    Sub CheckVorlagenBez()
        '/********************* Neue Formularvorlagen korrigieren ************************/
        quatero.Basis.Datenbank.SqlConnect.RunSql("UPDATE Auftrag_Formular_Neu SET VorlagenBez=CAST(FormNummer AS varchar(2)) + '.Vorlage' WHERE ISNULL(VorlagenBez,'')=''")

    End Sub
End Module
