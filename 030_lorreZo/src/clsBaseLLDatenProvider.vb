Option Compare Text

Imports combit.ListLabel25
Imports combit.ListLabel25.DesignerExtensions
Imports lorreZo.Interfaces
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Forms
Imports System.Data.SqlClient
Imports lorreZo.Interfaces.Datentypen
Imports System.Runtime.CompilerServices

Public Class clsBaseLLDatenProvider
#Region "Dokumenteninfos"

    ''' <summary>
    ''' liefert bei Dokumenten, die zu PDF exportiert werden ein XML zurück, das der ZUGFeRD Funktionalität entspricht
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function GetZUGFeRDXMLDatei() As String
        Return ""
    End Function

    Public Overridable Property Falzstriche As Boolean = True   ' Sollen auf diesem Dokument Falzstriche gedruckt werden

    Public Overridable Function DruckausgabeArtWählen() As Integer
        Return 1
    End Function

    Private bytUnterstuetztArchivierung As Byte = 2 '0=Nein; 1= ›ja ; 2= immer neu abfragen
    ''' <summary>
    ''' Lässt die Formularnr erkennen ob standardmäßig Archiviert werden soll
    ''' </summary>
    ''' <param name="FormNummer"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function FormUnterstütztArchivierung(FormNummer As Integer) As Boolean
        Return FormNummer <= 180 OrElse FormNummer = 6810 OrElse FormNummer = 7006 OrElse FormNummer = 7007
    End Function

    ''' <summary>
    ''' Gibt an ob das Formular für die Archivierung in Frage kommt (Alle Lieferscheine, alle Angebotsarten, Rechnungen und Eingangsrechnungen, alle Mahnungsarten, Preisänderungen, Abholscheine, Quittungen und Kaufverträge)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property UnterstuetztArchivierung As Boolean
        Get
            If bytUnterstuetztArchivierung = 2 Then
                Return FormUnterstütztArchivierung(FormNummer)
            Else
                Return bytUnterstuetztArchivierung
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                bytUnterstuetztArchivierung = 1
            Else
                bytUnterstuetztArchivierung = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gibt an ob eine Deckblattdatei legt für den Druck gibt. >
    ''' Ist dies der Fall wird der Druck gestartet, ohne dass dieses Formular selbst gedruckt wird. >
    ''' Es wird nur die Deckblattdatei gedruckt, daraufhin kann der Anwender entscheiden ob dieses Formular gedruckt oder verworfen wird.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseDeckblattDatei As Boolean = False


    Public Overridable Function BeforePrinting() As Boolean
        Return True
    End Function

    Public Overridable Function BeforePDFErstellung() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Gibt an ob für Inhalte dieses Dokuments eine ZUGFeRD Aufbereitung vorgenommen werden muss.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function ZUGFeRDErzwingen() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Liefert einen Hilfetext zu der übergebenen Variablen zurück
    ''' </summary>
    ''' <param name="VarName"></param>
    ''' <returns></returns>
    ''' <remarks>Wird z.B. bei der Vorlagengestaltung benötigt</remarks>
    Public Overridable Function VariableHilfeText(VarName As String) As String
        Return ""
    End Function
#End Region

#Region "Ausgabe"

    Public Overridable Property SeitenOffset As Integer = 0
    Public Overridable Property ImmerLeerzeilenErzeugen As Boolean = False
    Public Property SetToVorschauPage As Integer = -1   ' auf welche Seite soll in der Vorschau gesprungen werden

    Public Property AnzahlExemplare As Integer = 0  ' Erzwingt den korrekten Ausdruck der Außenseitenpapier 


    Public Overridable Sub NextKopfsatz()
        intCurLineKopf += 1
    End Sub

    Public Overridable Sub NextDetailsatz()
        intCurLineDetails += 1
    End Sub


    Public Property VorschauAnsichtOptionen As Interfaces.Datentypen.TypPreviewAnzeigeOptionen = TypPreviewAnzeigeOptionen.AlleMöglichkeiten

    
    ''' <summary>
    ''' Datei mit Wertevorgaben für Felder und Variablen in einem Serialisierten DataTable-Objekt (enthält als Spalten: VariablenName, VariablenWert)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Wird vom Framwork vorgegeben und kann auch innerhalb des Providers zur Sicherung und Wiederherstellung der Werte (verwendet werden bei der Verarbeitung der FDL-Datei)</remarks>
    Public Overloads Property LLFormularElementeWertedatei As String
#End Region

#Region "Formularwerte"

    Protected objColFormWerte As Collection

    Public EvrovanArchivierungFrageAntwort As EvrovanMsgBoxResult
    Public EvrovanArchivierungFrageBereitsgestellt As Boolean

    Public Sub SetLLLetzterFormularWert(ByVal VarName As String, ByVal Wert As String)
        If objColFormWerte Is Nothing Then
            objColFormWerte = New Collection
        End If
        If Trim(VarName) <> "" Then
            Try
                objColFormWerte.Remove("K" & VarName)
            Catch ex As Exception

            End Try
            objColFormWerte.Add(New String() {VarName, Wert}, "K" & VarName)
        End If
    End Sub


    ''' <summary>
    ''' Liefert einen zu einem Formular eingetragenen Wert zurück
    ''' Beispiel: Wird standardmäßig in der Rechnung automatisch die zuletzt eingetragene Seriennummer eingesetzt so müssen Sie hier den Seriennummernverlauf hinterlegen
    ''' </summary>
    ''' <param name="VarName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetLLLetzterFormularWert(ByVal VarName As String) As String
        If Trim(VarName) <> "" Then
            Try
                Return objColFormWerte("K" & VarName)(1)
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function


    Public Sub LLFormularWerteÜbergeben(Datenempfänger As Interfaces.IVariablenÜbergabe)

        If Not objColFormWerte Is Nothing AndAlso objColFormWerte.Count > 0 Then
            Dim WerteArray(2) As String
            For Each WerteArray In objColFormWerte
                Try
                Catch ex As Exception

                End Try
                Datenempfänger.SetVariable(WerteArray(0), WerteArray(1), "", False, False)
            Next

        End If

    End Sub

    Public ReadOnly Property FormularwerteEingegeben As Collection
        Get
            Return objColFormWerte
        End Get
    End Property

#End Region

#Region "Das übergeordnete DruckMaster Objekt"

    Public Property DruckMaster As clsDruckAllgemein

    Public Property PreviewNode As clsVorschauTreeViewNode

    Public Property KopfDaten As DataSet
#End Region


#Region "Unterschriften Funktionalität"

    Private blnMitUnterschrift As Boolean = False

    Private objUnterschriftForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Wenn True dann wird das Dokument zum Signieren bereitgehalten. Falls die Signatur bereits vorliegt kann beim GetDaten() das Ergebnis des SignierungsObjektes eingefügt werden
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property MitUnterschrift() As Boolean
        Get
            Return Me.blnMitUnterschrift
        End Get
        Set(ByVal Value As Boolean)
            Me.blnMitUnterschrift = Value
        End Set
    End Property

    Public Property UnterschriftForm() As System.Windows.Forms.Form
        Get
            Return objUnterschriftForm
        End Get
        Set(ByVal Value As System.Windows.Forms.Form)
            objUnterschriftForm = Value
        End Set
    End Property

    Private objDetailDaten As DataSet ' Daten aus der hinterlegten DatenSQLDBAnweisung

    Public Property DetailDaten() As DataSet
        Get
            Return objDetailDaten
        End Get
        Set(ByVal Value As DataSet)
            objDetailDaten = Value
        End Set
    End Property
#End Region

#Region "Daten um das Formular zu identifizieren"

    Public Property FormNummer As Integer
    Public Property VorlageNr As Integer

#End Region

#Region "DesignerdatenSetzungen"
    Public Property DesignData As clsFormulartypDesignVarsFields
#End Region

#Region "IPositionDataDruck-Interface"

    Public Property AktDatenEmpfänger() As clsLLDruckDatenEmpfänger


    Public Overridable Property LeerzeilenZwischenPositionen As Integer

    Public Overridable Sub LeerzeileErzeugen(DatenEmpfänger As IFelderÜbergabe)
    End Sub
#End Region

#Region "Designer Funktionen"

    Protected WithEvents objLL As ListLabel
    Public AusstattungNummer As Integer
    Public AusstattungBaumID As Integer

    ' Umsetzung der definierten Designer-Funktionen
    Protected WithEvents objWortX As DesignerFunction
    Protected WithEvents objZahlToText As DesignerFunction
    Protected WithEvents objDatenLookup As DesignerFunction
    Protected WithEvents objUBSPrüfziffer As DesignerFunction
    Protected WithEvents objWinToBank As DesignerFunction

    Private datDruckdatum As Date

    ''' <summary>
    ''' Registriert eine benutzerdefinierte Funktion 'WortX(<String>, <Index>, [<Trennzeichen>]);
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddWortXFunc()

        objWortX = New DesignerFunction()

        With objWortX
            .FunctionName = "WortX"
            .GroupName = "quatero"

            .MinimalParameters = 2
            .MaximumParameters = 3
            .ResultType = LlParamType.String

            .Parameter1.Description = "Zeichenfolge in der die x-te Zeichenfolge gesucht werden soll"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Die gewünschte Zeichenfolge (1 basiert)"""
            .Parameter2.Type = LlParamType.Double

            .Parameter3.Description = "Trennzeichen (Default ',')"
            .Parameter3.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objWortX)

    End Sub

    Private Sub AddZahlToTextFunc()

        objZahlToText = New DesignerFunction()

        With objZahlToText
            .FunctionName = "ZahlAlsText"
            .GroupName = "quatero"

            .MinimalParameters = 1
            .MaximumParameters = 3
            .ResultType = LlParamType.String

            .Parameter1.Description = "String der Zahl enthält die als Text ausgegeben werden soll"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Kennzeichen der gewünschten Textvorgaben (Default='SDE')"
            .Parameter2.Type = LlParamType.String

            .Parameter3.Description = "Sollen enthaltene Tausender und Dezimaltrennzeichen mit ausgegeben werden"
            .Parameter3.Type = LlParamType.Bool

        End With

        objLL.DesignerFunctions.Add(objZahlToText)

    End Sub

    
    Private Sub AddDatenLookupFunc()

        objDatenLookup = New DesignerFunction()

        With objDatenLookup
            .FunctionName = "DatenLookup"
            .GroupName = "quatero"

            .MinimalParameters = 4
            .MaximumParameters = 4
            .ResultType = LlParamType.String

            .Parameter1.Description = "Spaltenname der Tabelle"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Tabellenname"
            .Parameter2.Type = LlParamType.String

            .Parameter3.Description = "Abfragebedingung"
            .Parameter3.Type = LlParamType.String

            .Parameter4.Description = "Defaultwert falls keine Daten gefunden wurden"
            .Parameter4.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objDatenLookup)

    End Sub

    Private Sub AddUBSPrüfzifferFunc()

        objUBSPrüfziffer = New DesignerFunction()

        With objUBSPrüfziffer
            .FunctionName = "UBSPruefziffer"
            .GroupName = "quatero"

            .MinimalParameters = 1
            .MaximumParameters = 1
            .ResultType = LlParamType.String

            .Parameter1.Description = "Ziffernfolge für die die Prüfziffer berechnet werden soll"
            .Parameter1.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objUBSPrüfziffer)

    End Sub

    Private Sub AddWinToBankFunc()

        objWinToBank = New DesignerFunction()

        With objWinToBank
            .FunctionName = "WinToBank"
            .GroupName = "quatero"

            .MinimalParameters = 1
            .MaximumParameters = 1
            .ResultType = LlParamType.String

            .Parameter1.Description = "Zeichenfolge die in UTF-8 kodiert werden soll"
            .Parameter1.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objWinToBank)

    End Sub

    Public Overridable Sub AddDesignerFunctions()
        AddDatenLookupFunc()
        AddUBSPrüfzifferFunc()

        AddZahlToTextFunc()
        AddWortXFunc()
        AddWinToBankFunc()
    End Sub

    Public Overridable Sub RemoveDesignerFunctions()

        objDatenLookup.Dispose()
        objUBSPrüfziffer.Dispose()
        objWinToBank.Dispose()


        objZahlToText = Nothing

        objDatenLookup = Nothing
        objUBSPrüfziffer = Nothing
        objWinToBank = Nothing

    End Sub

    Private Sub UBSPrüfziffer_Evaluate(sender As Object, e As EvaluateFunctionEventArgs) Handles objUBSPrüfziffer.EvaluateFunction
        e.ResultType = LlParamType.String
        e.ResultValue = UBSPrüfzifferBerechnung(e.Parameter1)
    End Sub

    Private Sub WinToBank_Evaluate(sender As Object, e As EvaluateFunctionEventArgs) Handles objWinToBank.EvaluateFunction
        e.ResultType = LlParamType.String
        If CStr(e.Parameter1) <> "" Then
            e.ResultValue = WinToBank(e.Parameter1)
        Else
            e.ResultValue = ""
        End If
    End Sub


    Private Sub DatenLookup_Evaluate(sender As Object, e As EvaluateFunctionEventArgs) Handles objDatenLookup.EvaluateFunction
        Dim DS As DataSet
        Dim objCon As New SqlConnection(GetConnectionString)
        objCon.Open()

        DS = OpenDataset(objCon, "SELECT " & e.Parameter1 & " FROM " & e.Parameter2 & " WHERE " & e.Parameter3)
        If DS.Tables(0).Rows.Count > 0 Then
            e.ResultValue = DS.Tables(0).Rows(0).Item(e.Parameter1)
        Else
            e.ResultValue = e.Parameter4.ToString
        End If
        objCon.Close()

    End Sub

    Public Overridable Property LL As ListLabel
        Get
            Return objLL
        End Get
        Set(value As ListLabel)
            If objLL IsNot Nothing AndAlso value Is Nothing Then
                RemoveDesignerFunctions()
            End If
            objLL = value
            If Not IsNothing(value) Then
                AddDesignerFunctions()
            End If
        End Set
    End Property

#End Region

#Region "Preview Window Menu erzeugen"

    Public Overridable Sub AddContextMenuEinträge(P As PopUp)

    End Sub
#End Region

#Region "Routinen zum Aufzeichnen der vollständigen Verarbeitung des Jobs"
    ''' <summary>
    ''' Terminierung des Jobs um zu sehen was an Ausgabe erstellt wurde
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property eMailErstellt As Boolean
    ''' <summary>
    ''' Terminierung des Jobs um zu sehen was an Ausgabe erstellt wurde
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property PDFErstellt As Boolean
    ''' <summary>
    ''' Terminierung des Jobs um zu sehen was an Ausgabe erstellt wurde
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property ELOArchiviert As Boolean
    ''' <summary>
    ''' Terminierung des Jobs um zu sehen was an Ausgabe erstellt wurde
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property BelletraArchiviert As Boolean
    ''' <summary>
    ''' Terminierung des Jobs um zu sehen was an Ausgabe erstellt wurde
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property VorgangGedruckt As Boolean

    Public Property DatenausgabeFürEtikettendruck As Boolean

    Public Overridable Property PDFDateiname As String
    Public Overridable Property PDFDateinameDirekt As String
        Get
            Return PDFDateiname
        End Get
        Set(value As String)
            PDFDateiname = value
        End Set
    End Property

    Public Overridable Function DruckeinstellungenAusVorschauÄnderbar() As Boolean
        Return False
    End Function

    Public Overridable Sub DruckeinstellungenÄndern()

    End Sub

#End Region

#Region "Counter und ZeilenÜbergabeFunktionalität"

    ''' <summary>
    ''' Wird auf true gesetzt wenn der Kopfsatz nicht weitergesetzt werden kann, etweder bereit der letzte Satz dieser Dokumentenart ausgegeben wurde, oder nur ein Satz ausgegeben wird, in beiden Fällen ist der aktuelle der letzte Satz
    ''' Die Prüfung sollte in einem Loop gemacht werden der solange weiterläuft wie die Daten in die Datei übergeben werden
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function KopfEOF() As Boolean
        Return intCurLineKopf >= AnzahlKopfRows - 1
    End Function

    ''' <summary>
    ''' Wird auf true gesetzt wenn der Detailsatz nicht weitergesetzt werden kann
    ''' Die Prüfung sollte in einem Loop gemacht werden der solange weiterläuft wie die Daten in die Datei übergeben werden
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function DetailEOF() As Boolean
        Return intCurLineDetails >= AnzahlDetailRows - 1
    End Function

    ''' <summary>
    ''' Anzahl existierender Kopfdatensätze um den Datensätzeäußeren Loop definieren zu können 
    ''' Diese Anzahl wird auch benötigt um die Breakregeln definieren zu können
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property AnzahlKopfRows As Integer
        Get
            Try
                Return KopfDaten.Tables(0).Rows.Count
            Catch ex As Exception
                Return 1
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Anzahl existierender Positionen um den Positionenloop definieren zu können
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property AnzahlDetailRows As Integer
        Get
            Try
                Return DetailDaten.Tables(0).Rows.Count
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property


    Public intCurLineKopf As Integer = -1 ' nach der ersten GetKopfDaten Abfrage = 0 usw

    Public intCurLineDetails As Integer = -1 ' nach der ersten GetDetailRow Abfrage = 0 usw


    ''' <summary>
    ''' Setzung des internen ZeilenZählers um auf der richtigen Zeile zu beginnen
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub StartAusgabe()
        intCurLineKopf = -1
        intCurLineDetails = -1
    End Sub

#End Region

#Region "Datenvertrieb aus dem LL-Provider heraus"

#Region "Werteübergabe durchführen"

    Private mUhrzeit As DateTime

    Public Property Uhrzeit() As System.DateTime
        Get
            Uhrzeit = mUhrzeit
        End Get
        Set(ByVal Value As System.DateTime)
            mUhrzeit = Value
        End Set
    End Property

    Public Overridable Sub DruckVariablenDefinieren(DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)

        DatenEmpfänger.SetVariable("KeineDetailsAusgeben", "", "", False, False)

        DatenEmpfänger.SetVariable("DRUCKDATUM", DruckDatum, "[DRUCKDATUM]", True, True)
        If TypeName(DatenEmpfänger) = "IntellisenseListBox" Or TypeName(DatenEmpfänger) = "clsPlatzhalterErsetzen" Then
            DatenEmpfänger.SetVariable("§14b Datum", Format(DateSerial(Year(DruckDatum) + 2, 12, 31), "dd.MM.yyyy"), "<§14b_Datum>", True, False)

            DatenEmpfänger.SetVariableMitEingabe("Druckdatum +", "", "<Druckdatum+", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum -", "", "<Druckdatum-", True, True, "0", ">")

            For I As Integer = 1 To 7
                Dim Tagesbezeichnung As String
                Tagesbezeichnung = Choose(I, "Mo", "Di", "Mi", "Do", "Fr", "Sa", "So")
                DatenEmpfänger.SetVariableMitEingabe("Druckdatum_" & Tagesbezeichnung & " +", "", "<Druckdatum_" & Tagesbezeichnung & "+", True, True, "0", ">")
                DatenEmpfänger.SetVariableMitEingabe("Druckdatum_" & Tagesbezeichnung & " -", "", "<Druckdatum_" & Tagesbezeichnung & "-", True, True, "0", ">")
            Next
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsanfang -", "", "<Druckdatum_Monatsanfang-", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsanfang +", "", "<Druckdatum_Monatsanfang+", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsende -", "", "<Druckdatum_Monatsende-", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsende +", "", "<Druckdatum_Monatsende+", True, True, "0", ">")
        End If

        DatenEmpfänger.SetVariable("YYYY", Format(DruckDatum, "yyyy"), "", True, True)
        If DatenEmpfänger.VariablenFürDateinameerzeugung Then
            DatenEmpfänger.SetVariable("YYYYMMDD", Format(DruckDatum, "yyyyMMdd"), "[YYYYMMDD]", True, True)
            DatenEmpfänger.SetVariable("YYMMDD", Format(DruckDatum, "yyMMdd"), "[YYMMDD]", True, True)

            DatenEmpfänger.SetVariable("MM.YYYY", Format(DruckDatum, "MM.yyyy"), "[MM.YYYY]", True, True)
            DatenEmpfänger.SetVariable("MM.YY", Format(DruckDatum, "MM.yy"), "[MM.YY]", True, True)

            DatenEmpfänger.SetVariable("DD.MM.YYYY", Format(DruckDatum, "dd.MM.yyyy"), "[DD.MM.YYYY]", True, True)
            DatenEmpfänger.SetVariable("DD.MM.YY", Format(DruckDatum, "dd.MM.yy"), "[DD.MM.YY]", True, True)
            DatenEmpfänger.SetVariable("Uhrzeit", Format(Uhrzeit, "HH.mm.ss"), "", True, True)
            DatenEmpfänger.SetVariable("UhrzeitHHMMSS", Format(Uhrzeit, "HHmmss"), "", True, True)


            DatenEmpfänger.SetVariable("Tagesdatum", Format(Date.Today, "dd.MM.yyyy"), "[Tagesdatum]", True, True)
            DatenEmpfänger.SetVariable("TagesdatumYYMMDD", Format(Date.Today, "yyMMdd"), "[TagesdatumYYMMDD]", True, True)
            DatenEmpfänger.SetVariable("TagesdatumYYYYMMDD", Format(Date.Today, "yyyyMMdd"), "[TagesdatumYYYYMMDD]", True, True)
        End If

        DatenEmpfänger.SetVariable("TagesdatumYYYY", Format(Date.Today, "yyyy"), "", True, True)

        DatenEmpfänger.SetVariable("AnzahlLeerzeilen", LeerzeilenZwischenPositionen, "", False, False)

        If DesignModus Then

            DesignData.GetVariablenFürDesignModus(DatenEmpfänger)

            DatenEmpfänger.SetVariable("AnzahlDatensätze", 1, "[AnzahlDatensätze]", True, False)
            DatenEmpfänger.SetVariable("AnzahlSeiten", 0, "", False, False)

            DatenEmpfänger.SetVariable("Falzstrich", False, "[Falzstrich]", False, False)
        Else
            'Aktuell vorhandene Anzahl an Detailzeilen übergeben
            DatenEmpfänger.SetVariable("AnzahlDatensätze", AnzahlDetailRows, "[AnzahlDatensätze]", True, False)

            DatenEmpfänger.SetVariable("Falzstrich", Falzstriche, "[Falzstrich]", False, False)

            'Übergabe der aktuell vorhandenen KopfDaten
            If Not KopfDaten Is Nothing AndAlso intCurLineKopf >= 0 Then
                ' die momentan vorhandenen Ausgabevariablen an LL übergeben
                With KopfDaten
                    For Each column As System.Data.DataColumn In .Tables(0).Columns
                        If column.ColumnName <> "ParentID" AndAlso column.ColumnName <> "Zeitmarke" Then
                            Select Case DesignData.VariableLLTyp(column.ColumnName)
                                Case LlFieldType.Numeric
                                    If IsDBNull(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)) Then
                                        DatenEmpfänger.SetVariable(column.ColumnName, ConvertToDouble(DesignData.Variable_GetDefaultWert(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    Else
                                        DatenEmpfänger.SetVariable(column.ColumnName, ConvertToDouble(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    End If
                                Case LlFieldType.Date, LlFieldType.Date_OLE
                                    If IsDBNull(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)) Then
                                        DatenEmpfänger.SetVariable(column.ColumnName, ConvertToDate(DesignData.Variable_GetDefaultWert(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    Else
                                        DatenEmpfänger.SetVariable(column.ColumnName, ConvertToDate(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    End If
                                Case LlFieldType.Boolean
                                    If IsDBNull(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)) Then
                                        DatenEmpfänger.SetVariable(column.ColumnName, ConvertToBoolean(DesignData.Variable_GetDefaultWert(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    Else
                                        DatenEmpfänger.SetVariable(column.ColumnName, ConvertToBoolean(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    End If
                                Case Else
                                    If IsDBNull(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)) Then
                                        DatenEmpfänger.SetVariable(column.ColumnName, CStr(DesignData.Variable_GetDefaultWert(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    Else
                                        DatenEmpfänger.SetVariable(column.ColumnName, CStr(.Tables(0).Rows(intCurLineKopf).Item(column.ColumnName)), "[" & column.ColumnName & "]", True, False)
                                    End If
                            End Select
                        End If
                    Next
                End With
            End If
        End If

        DesignData.BenutzerdefinierteVariablenÜbergeben(DatenEmpfänger, FormNummer, VorlageNr, True)

        Dim ds As DataSet = OpenDataset("Select * FROM Vorgaben WHERE Feldname Like 'Firma_%'")
        For Each row As DataRow In ds.Tables(0).Rows
            If Mid(row("Feldname"), 6, 1) = "_" Then
                DatenEmpfänger.SetVariable("Firma." + Mid(row("Feldname"), 7, 40), row("Wert").ToString, "", False, False)
            End If
        Next
        LLFormularWerteÜbergeben(DatenEmpfänger)
    End Sub

    Public Overridable Function DruckDatumFormatiert() As String
        Return DruckDatum.ToShortDateString
    End Function

    ''' <summary>
    ''' Das Ausgabedatum für Lieferung und Fälligkeit
    ''' WICHTIG: Bei Datumswerten ein "iDate" im Setzfile hinterlegen, wenn das Format "dd.MM.yyyy" erwartet wird
    ''' Bei Uhrzeit kein Format hinterlegen, hier wird automatisch HH:mm Gesetzt
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property DruckDatum As Date
        Get
            DruckDatum = datDruckdatum
        End Get
        Set(ByVal Value As Date)
            datDruckdatum = Value
        End Set
    End Property

    Public Shared Function NotDBNull(ByVal DBFeld As Object, ByVal DefaultWert As Double) As Double
        'Prüfung auf NULL Werte in der Datenbank
        If IsDBNull(DBFeld) Then
            Return DefaultWert
        Else
            If IsNumeric(DBFeld) Then
                Return DBFeld
            Else
                Return DefaultWert
            End If
        End If
    End Function

    Public Shared Function NotDBNull(ByVal DBFeld As Object, ByVal DefaultWert As String) As String
        'Prüfung auf NULL Werte in der Datenbank
        If IsDBNull(DBFeld) Then
            Return DefaultWert
        Else
            Return DBFeld
        End If
    End Function

    ''' <summary>
    ''' Die tatsächlich zu den Feldern gespeicherten Werte werden in den Providerklassen an dieser Stelle der LL-Druckklasse übergeben 
    ''' </summary>
    ''' <param name="DatenEmpfänger"></param>
    ''' <remarks></remarks>
    Public Overridable Sub DruckfelderDefinieren(DatenEmpfänger As clsDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        If DesignModus Then        'Dummy Werte übergeben um den Haftmarken an den Mauszeiger zu hängen
            DesignData.GetFelderFürDesignmodus(DatenEmpfänger)
            DatenEmpfänger.SetField("quatero.DetailDatensatzNr", 0)
        Else
            Dim objCurrentLLFelder As clsFormulartypDesignVarsFields.LLFeldSpeicher = DesignData.GetDesignFelder()
            'Die Detailfelder setzen wenn Daten vorlagen und wenn die ausgegeben wurden

            ' alle vorgesehenen Detailfelder ermitteln und mit einer Kennzahl versehen in LL ausgeben
            DatenEmpfänger.SetField("quatero.DetailDatensatzNr", intCurLineDetails)

            Dim objactDRow As DataRow = GetCurrentDetailRow()

            If Not IsNothing(objactDRow) Then

                For Each column As DataColumn In DetailDaten.Tables(0).Columns
                    If column.ColumnName <> "ParentID" AndAlso column.ColumnName <> "Zeitmarke" AndAlso column.ColumnName <> "Zeitstempel" Then
                        If IsDBNull(objactDRow.Item(column.ColumnName)) Then
                            DatenEmpfänger.SetField(column.ColumnName, DesignData.Field_GetDefaultWert(column))
                        Else
                            If column.DataType.Name = "DateTime" AndAlso DesignData.Field_DesignType(column.ColumnName) = LlFieldType.Text Then
                                DatenEmpfänger.SetField(column.ColumnName, Format(objactDRow.Item(column.ColumnName), "dd.MM.yyyy"))
                            Else
                                DatenEmpfänger.SetField(column.ColumnName, objactDRow.Item(column.ColumnName))
                            End If
                        End If
                    End If
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Die tatsächlich zu den Feldern gespeicherten Werte werden in den Providerklassen an dieser Stelle der LL-Druckklasse übergeben 
    ''' </summary>
    ''' <param name="DatenEmpfänger"></param>
    ''' <remarks></remarks>
    Public Overridable Sub DruckfelderDefinieren(DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        DruckfelderDefinieren(DirectCast(DatenEmpfänger, clsDruckDatenEmpfänger), DesignModus)
    End Sub

    Public Overridable Function GetCurrentDetailRow() As DataRow
        If Not IsNothing(DetailDaten) Then
            If intCurLineDetails >= 0 AndAlso DetailDaten.Tables(0).Rows.Count > intCurLineDetails Then
                Return DetailDaten.Tables(0).Rows(intCurLineDetails)
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' setzt die Inhalte der Felder die zu diesem Druckobjekt gejoint wurden leer. Die Daten sind nicht vorhanden aber die Felder wurden gejoint weil sie auf dem zu druckenden Formular bereits vorhanden sind
    ''' </summary>
    ''' <param name="DatenEmpfänger"></param>
    ''' <remarks></remarks>
    Public Overridable Sub DruckfelderLeerSetzen(DatenEmpfänger As clsLLDruckDatenEmpfänger)

    End Sub

#End Region

    Public Function IsVariableUsed(ByVal VariablenName As String) As Boolean

        If Not objLL Is Nothing Then
            IsVariableUsed = objLL.Core.LlPrintIsVariableUsed(VariablenName)
        Else
            IsVariableUsed = False
        End If
    End Function

    Public Function IsFieldUsed(ByVal Fieldname As String) As Boolean

        If Not objLL Is Nothing Then
            IsFieldUsed = objLL.Core.LlPrintIsFieldUsed(Fieldname)
        Else
            IsFieldUsed = False
        End If
    End Function



    Public Overridable Function GetLLDataSource_Design() As DataSet
        Dim TmpDS As New DataSet
        Dim DesignDS As New DataSet

        TmpDS.Tables.Add()
        DesignData.AddDesignVariablen(TmpDS)

        DesignDS.Tables.Add()
        DesignData.AddDesignFelder(DesignDS)

        Return GetLLDataSource(TmpDS, DesignDS)
    End Function

    ''' <summary>
    ''' Fügt die übergebenen Tabellen zu einer NavigatorTabelle zusammen in der die relations eingetragen sind
    ''' </summary>
    ''' <param name="KopfDS"></param>
    ''' <param name="DetailDS"></param>
    ''' <returns></returns>
    ''' <remarks>Bearbeitet aus http://www.pinvoke.net/default.aspx/system.data.datatable.addrelation</remarks>
    Friend Overridable Function GetLLDataSource(KopfDS As DataSet, DetailDS As DataSet) As DataSet
        Dim dSet As New DataSet()
        If Not IsNothing(KopfDS) AndAlso KopfDS.Tables(0).Columns.Count > 0 Then
            dSet.Tables.Add(KopfDS.Tables(0).Copy)
            dSet.Tables(0).TableName = "Kopfdaten"
            Dim fld21 As New DataColumn("ParentID", Type.GetType("System.Int16"))
            fld21.DefaultValue = 1
            dSet.Tables(0).Columns.Add(fld21)
            Dim tRow1 As DataRow
            For Each tRow1 In dSet.Tables(0).Rows
                tRow1.BeginEdit()
                tRow1("ParentID") = 1
                tRow1.EndEdit()
            Next

            dSet.Tables.Add(DetailDS.Tables(0).Copy)
            dSet.Tables(1).TableName = "Detaildaten"
            Dim fld31 As New DataColumn("ParentID", Type.GetType("System.Int16"))
            fld31.DefaultValue = 1

            dSet.Tables(1).Columns.Add(fld31)
            Dim tRow As DataRow
            For Each tRow In dSet.Tables(1).Rows
                tRow.BeginEdit()
                tRow("ParentID") = 1
                tRow.EndEdit()
            Next

            fld21 = dSet.Tables(0).Columns("ParentID")
            Dim constraint1 As New System.Data.UniqueConstraint("Constraint", New DataColumn() {dSet.Tables(0).Columns("ParentID")})
            dSet.Tables(0).Constraints.Add(constraint1)
            fld31 = dSet.Tables("Detaildaten").Columns("ParentID")

            Dim fk As New ForeignKeyConstraint("FKConstraint", fld21, fld31)
            fk.DeleteRule = System.Data.Rule.None
            fk.UpdateRule = System.Data.Rule.None
            fk.AcceptRejectRule = System.Data.AcceptRejectRule.None
            dSet.Tables("Detaildaten").Constraints.Add(fk)
            dSet.EnforceConstraints = True
            dSet.Relations.Add(dSet.Tables(0).Columns("ParentID"), dSet.Tables(1).Columns("ParentID"))

            Return dSet
        Else
            Return DetailDS
        End If
    End Function

    ''' <summary>
    ''' Das gesamte DataSet mit allen Relationen wird jeweils an die Detaildatentabelle des LL-Ausdrucks gebunden. Die befindlichen Daten werden noch nicht "gespeichert"
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Das KopfDatensatz wird als GroupHeader in den Datensatzaufbau integriert</remarks>
    Public Overridable Function GetLLDataSource() As DataSet
        Return GetLLDataSource(KopfDaten, DetailDaten)
    End Function

#End Region

#Region "Ausgabe Bezeichnung, PublishPfade und EmpfängerMailadresse übergehen"
    ''' <summary>
    ''' Für Dokumente die auf dem Form standardmäßig zur Rückverfolgung archiviert werden, bzw. als Nachweis für erledigte Aktionen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property Ausgabebezeichnung As String
    Public Overridable Property eMailEmpfänger As String()
    Public Overridable Property eMailCCEmpfänger As String()
    Public Overridable Property eMailBCCEmpfänger As String()

    Public Overridable Property eMailBetreffAbweichend As String = ""
    Public Overridable Property eMailTextAbweichend As String = ""
    Public Overridable Property FaxNrEmpfänger As String
    Public Overridable Property FaxNameEmpfänger As String

    Public Overridable Function DefaultPDFAblagepfad() As String
        Return ""
    End Function

    Public Overridable Function DefaultPDFDateiname() As String
        Dim D As New SaveFileDialog
        D.ShowHelp = False
        D.Filter = "Adobe PDF Format|*.PDF"
        D.Title = Ausgabebezeichnung & " - Speichern unter "
        D.FileName = "Export.pdf"
        D.RestoreDirectory = True


        If D.ShowDialog() = DialogResult.OK Then
            Return D.FileName
        Else
            Return ""
        End If
    End Function

    Public Overridable Function DefaultPDFDateinameFürMail() As String
        Return DefaultPDFDateiname()
    End Function

#End Region

#Region "Konstruktoren"

    ' Konstruktor auf Daten die kein Druckprozess erfordern
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer)
        Me.New()
        Me.FormNummer = FormNummer
        Me.VorlageNr = VorlageNr
        DesignData = New clsFormulartypDesignVarsFields(FormNummer, VorlageNr)
    End Sub

    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String)
        Me.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung, False)

    End Sub

    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String, ByVal DatenFürDateinameerzeugung As Boolean)
        Me.New()
        If Not IsNothing(KopfDaten) Then
            Me.KopfDaten = KopfDaten.Copy
        End If
        If Not IsNothing(DetailDaten) Then
            Me.DetailDaten = DetailDaten.Copy
        End If
        Me.FormNummer = FormNummer
        Me.VorlageNr = VorlageNr
        DesignData = New clsFormulartypDesignVarsFields(FormNummer, VorlageNr)
        Me.Ausgabebezeichnung = Ausgabebezeichnung
        blnVariablenFürDateinameErzeugung = DatenFürDateinameerzeugung
    End Sub

    Public Sub New()
        datDruckdatum = Date.Today
        Uhrzeit = DateTime.Now
        eMailBetreffAbweichend = ""
        eMailTextAbweichend = ""

        datDruckdatum = Date.Today

    End Sub

#End Region

    Private ReadOnly intEtikettNr As Integer = 0
    Private blnVariablenFürDateinameErzeugung As Boolean = False

    ' Implementierung der benutzerdefinierten Funktion 'WortX'
    Private Sub objWortX_EvaluateFunction(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objWortX.EvaluateFunction
        Dim sInput As String = ""
        Dim sText As String = CStr(e.Parameter1)
        If Not e.Parameter3 Is Nothing Then sInput = CStr(e.Parameter3)

        e.ResultType = LlParamType.String
        For I As Integer = 1 To (CInt(e.Parameter2) - 1)
            CutBeforeChar(sText, sInput, "l")
        Next
        e.ResultValue = CutBeforeChar(sText, sInput, "l")

    End Sub


#Region "Allgemeine Routinen zur Datenkonvertierung"
    Public Shared Function ConvertToDouble(ByVal S As String) As Double
        Try
            If IsNumeric(S) Then
                Return S
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0

        End Try
    End Function

    Public Shared Function ConvertToDate(ByVal S As String) As DateTime
        Try
            Return S
        Catch ex As Exception
            Return DateSerial(1899, 1, 1)
        End Try
    End Function


    Public Shared Function ConvertToBoolean(ByVal S As String) As Boolean
        If S = "Falsch" OrElse S = "False" OrElse Trim(S) = "0" Then
            Return False
        Else
            Return True
        End If
    End Function

    ' verwendet um in einer LLStruktur die Defaultposition des Feldes als Wert zur LL Übergabe zu ermitteln
    Public Shared Function DBDatentypToLLDatenTyp(ByVal C As System.Data.DataColumn) As LlFieldType
        Select Case C.DataType.ToString
            Case "System.Boolean"
                Return LlFieldType.Boolean
            Case "System.Byte", "System.Decimal", "System.Double", "System.Int16", "System.Int32", "System.Int64", "System.Single", "System.UInt", "System.UInt16", "System.UInt32", "System.UInt64"
                Return LlFieldType.Numeric
            Case "System.DateTime"
                Return LlFieldType.Date_OLE
            Case "System.String"
                Return LlFieldType.Text
            Case Else
                Return LlFieldType.Text
        End Select
    End Function

    ''' <summary>
    ''' Konveriert Wert in einen, in den Querytakebased Feldern gespeicherten, zu LL passenden Wert
    ''' </summary>
    ''' <param name="Wert">Wert der konveriert werden soll</param>
    ''' <param name="LLTyp">Ziel LL-Typ</param>
    ''' <returns>konvertierten Wert als object</returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertLLStringToProperTyp(ByVal Wert As String, LLTyp As LlFieldType) As Object
        Select Case LLTyp
            Case LlFieldType.Numeric
                Return ConvertToDouble(Wert)
            Case LlFieldType.Date_OLE
                Return ConvertToDate(Wert)
            Case LlFieldType.Date
                Return ConvertToDate(Wert)
            Case LlFieldType.Boolean
                Return ConvertToBoolean(Wert)
            Case Else
                Return Wert
        End Select
    End Function

    Public Shared Function ConvertLLTypToSystemTyp(LLTyp As LlFieldType) As Type
        Select Case LLTyp
            Case LlFieldType.Numeric
                Return Type.GetType("System.Double")
            Case LlFieldType.Date_OLE, LlFieldType.Date
                Return Type.GetType("System.DateTime")
            Case LlFieldType.Boolean
                Return Type.GetType("System.Boolean")
            Case Else
                Return Type.GetType("System.String")
        End Select
    End Function
#End Region

    Public Shared Function GetDatenProviderFürEntwurf(FormNummer As Integer, VorlageNr As Integer) As clsBaseLLDatenProvider
        Return Nothing
    End Function

End Class
