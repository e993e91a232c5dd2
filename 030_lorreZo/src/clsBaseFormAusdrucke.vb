' Drives List & Label print jobs for a clsDruckvorlage template. Every entry point (PDF or text
' export, preview, print, designer) follows the same sequence: it stores the template in
' AktDruckvorlage, hands it the connection string and resolves its format file. It then calls
' StartLL to build and configure objLL, runs the engine, and calls EndLL to dispose it. While the
' engine runs, its define events are forwarded to the current template, and SetVariable and
' SetField write straight into objLL, so they only work between StartLL and EndLL. StartLL also
' registers six designer functions whose handlers read from or write to the SQL database, while
' Option Compare Text makes this file's = and <> string comparisons case-insensitive.
Option Compare Text
Imports System.Drawing

Public Class clsBaseFormAusdrucke
    Implements Interfaces.IVariablenÜbergabe
    Implements Interfaces.IFelderÜbergabe

    Public Property AktDatenquelle() As clsDruckvorlage

    ''' <summary>
    ''' Returns True when the registry yields a template for this form number with variant 1; no
    ''' other variant is consulted.
    ''' </summary>
    Public Overridable Function IsDotNetFormVorlage(ByVal FormNummer As Integer) As Boolean
        Return (RegistrierteDruckvorlagen.GetDruckvorlage(FormNummer, 1) IsNot Nothing)
    End Function

    ''' <summary>
    ''' Path and file-name helper used by StartLL, the format-file resolution and the LokalerPfad
    ''' and Datenpfad properties; it is Nothing until assigned directly or by the first
    ''' ConnectString assignment, and those members fail while it is.
    ''' </summary>
    Property ProgVars As Quatero.Basis.ProgPfad
    ''' <summary>
    ''' Target file of the last PDF or text export, set before the engine starts so the failure log
    ''' in RunPDFExport can name it.
    ''' </summary>
    Property PDFExport_ZielPfad As System.IO.FileInfo

    Private objAktDruckvorlage As clsDruckvorlage
    ''' <summary>
    ''' Neuer Druck mit Vorlagen-Objekt
    ''' </summary>
    ''' <param name="Druckvorlage">Die Druckvorlage für die der Vorgang gestartet wird, wird wie ein Datentyp behandelt und wird für die
    ''' komplette Druckaufbereitung als Argument verwendet</param>
    ''' <remarks>Welcher Vorgang dann wirklich stattfindet(PDF/Druck/Vorschau) ist im Vorlagenobjekt festgelegt(Property LetztesRunMode) und wird entsprechend durchgeführt.
    ''' </remarks>
    Property AktDruckvorlage As clsDruckvorlage
        Get
            Return objAktDruckvorlage
        End Get
        Set(ByVal value As clsDruckvorlage)
            objAktDruckvorlage = value
            ' Gives the template a back-reference to this object; the CType requires the instance
            ' to be a FormAusdrucke, otherwise assigning a non-null template throws
            ' InvalidCastException. Assigning Nothing touches no back-reference, so the previous
            ' template keeps its old one.
            If objAktDruckvorlage IsNot Nothing Then objAktDruckvorlage.ParentFormAusdrucke = CType(Me, FormAusdrucke)
        End Set
    End Property

    ''' <summary>
    ''' Startet den PDF-Export für die angegebene Druckvorlage
    ''' </summary>
    ''' <param name="Druckvorlage">DruckvorlagenObjekt für den Export</param>
    ''' <remarks>Siehe Neuer Druck mit Vorlagen-Objekt RunPDFExport zur Hilfe wegen ZielDateiPfad!</remarks>
    Public Function PDFExport(ByVal Druckvorlage As clsDruckvorlage) As Boolean
        ' Passes no explicit path, so RunPDFExport writes to the template's PDFArchivDatei.
        Return RunPDFExport(Druckvorlage)
    End Function

    ''' <summary>
    ''' Startet den TXT-Export für die angegebene Druckvorlage
    ''' </summary>
    ''' <param name="Druckvorlage">DruckvorlagenObjekt für den Export</param>
    ''' <param name="ZielDateiPfad">Der komplette Zieldateipfad als String inkl. Dateiname und Endung .TXT</param>
    ''' <remarks>Notwendiger Parameter ab VB2015 wegen "Vollautom. automatische TXT-Erzeugung bei Financial Cloud" in VB2015 freigeschaltet.
    ''' In allen älteren Versionen verhält sich die Routine genauso wie bei einem normalen Druck (Interaktion wegen Dateiname und Dateiort)!
    ''' </remarks>
    Function TxtExportAutoSave(ByVal Druckvorlage As clsDruckvorlage, ByVal ZielDateiPfad As String) As Boolean
        ' Same flow as RunPDFExport but with the text layout target; an empty or blank
        ' ZielDateiPfad falls back to the template's PDFArchivDatei.
        Return TxtExport(Druckvorlage, ZielDateiPfad)
    End Function

    Private Function TxtExport(ByVal Druckvorlage As clsDruckvorlage, Optional ByVal ZielDateiPfad As String = "") As Boolean
        AktDruckvorlage = Druckvorlage
        AktDruckvorlage.ConnectString = Me.ConnectString

        ' ArtikelBestellungDruck templates load their own form settings; every other form number
        ' has its format-file name resolved through ProgVars, which must therefore be set. The
        ' same branch recurs in every entry point.
        If AktDruckvorlage.FormNummer = RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck Then
            AktDruckvorlage.LoadFormVorgaben()
        Else
            AktDruckvorlage.Formatdatei = ProgVars.GetDateinameAllgemein(AktDruckvorlage.Formatdatei)
        End If

        Dim objZielFI As System.IO.FileInfo

        ' Trim turns a path of only spaces into an empty one, so it also takes the fallback;
        ' GetFileInfo throws on a malformed path, which ends the export with False before the
        ' engine is started.
        If Trim(ZielDateiPfad) <> String.Empty Then
            Try
                objZielFI = My.Computer.FileSystem.GetFileInfo(ZielDateiPfad)
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                objZielFI = My.Computer.FileSystem.GetFileInfo(Druckvorlage.PDFArchivDatei)
            Catch ex As Exception
                Return False
            End Try
        End If

        ' Stored before StartLL so the target is known even if the engine run fails.
        Me.PDFExport_ZielPfad = objZielFI


        ' False makes StartLL bind the print data from GetDataSet rather than the design data set.
        StartLL(False)

        ' Name and directory are passed separately: for a target of D:\Out\Beleg.txt, ExportFile
        ' is Beleg.txt and ExportPath is D:\Out. ExportQuiet 1 together with the disabled print
        ' options keeps the export from asking for a file or destination.
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportFile, objZielFI.Name)
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportPath, objZielFI.DirectoryName)
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportTarget, "TXT_LAYOUT")
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportQuiet, "1")

        objLL.AutoShowPrintOptions = False

        objLL.AutoDestination = combit.ListLabel25.LlPrintMode.Export

        ' AfterPDF runs only when Print returned without an exception; either way, Finally
        ' disposes the engine through EndLL, so objLL is Nothing afterwards and the next job
        ' builds a new one.
        Try
            objLL.Print()
            Druckvorlage.AfterPDF()
        Catch ex As Exception
            Return False
        Finally
            EndLL()
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Passes an explicit target path, so the file is written to ZielDateiPfad instead of the
    ''' template's archive file.
    ''' </summary>
    Public Function PDFExportAutoSave(ByVal Druckvorlage As clsDruckvorlage, ByVal ZielDateiPfad As String) As Boolean
        Return RunPDFExport(Druckvorlage, ZielDateiPfad)
    End Function

    ''' <summary>
    ''' Startet den PDF-Export für die angegebene Druckvorlage
    ''' </summary>
    ''' <param name="Druckvorlage">DruckvorlagenObjekt für den Export</param>
    ''' <param name="ZielDateiPfad">Der komplette Zieldateipfad als String inkl. Dateiname und Endung .PDF</param>
    ''' <remarks>Notwendiger Parameter ab der Selbstzahlerbox wegen automatische PDF-Erzeugung bei Financial Cloud
    ''' In allen älteren Versionen verhält sich die Routine genauso wie bei einem normalen PDF-Export (Interaktion wegen Dateiname und Dateiort)!
    ''' </remarks>
    Private Function RunPDFExport(ByVal Druckvorlage As clsDruckvorlage, Optional ByVal ZielDateiPfad As String = "") As Boolean
        ' Returns True only if the target path resolves and the engine prints without an
        ' exception. A bad path or a failing run gives False, and a run failure is also logged as
        ' a warning with the target's full path.
        AktDruckvorlage = Druckvorlage
        AktDruckvorlage.ConnectString = Me.ConnectString

        If AktDruckvorlage.FormNummer = RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck Then
            AktDruckvorlage.LoadFormVorgaben()
        Else
            AktDruckvorlage.Formatdatei = ProgVars.GetDateinameAllgemein(AktDruckvorlage.Formatdatei)
        End If

        Dim objZielFI As System.IO.FileInfo

        If Trim(ZielDateiPfad) <> String.Empty Then
            Try
                objZielFI = My.Computer.FileSystem.GetFileInfo(ZielDateiPfad)
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                objZielFI = My.Computer.FileSystem.GetFileInfo(Druckvorlage.PDFArchivDatei)
            Catch ex As Exception
                Return False
            End Try
        End If

        Me.PDFExport_ZielPfad = objZielFI


        StartLL(False)

        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportFile, objZielFI.Name)
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportPath, objZielFI.DirectoryName)
        ' The PDF target is the only difference from the text export's option block.
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportTarget, "PDF")
        objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportQuiet, "1")

        objLL.AutoShowPrintOptions = False

        objLL.AutoDestination = combit.ListLabel25.LlPrintMode.Export

        Try
            objLL.Print()
            Druckvorlage.AfterPDF()
        Catch ex As Exception
            Belletra.Basis.Logging.Warn(Belletra.Basis.Logging.LibrasModul.DruckEngine, PDFExport_ZielPfad.FullName, ex)
            Return False
        Finally
            EndLL()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Startet eine Druckvorschau für die angegebene Druckvorlage
    ''' </summary>
    ''' <param name="Druckvorlage">DruckvorlagenObjekt für den Export</param>
    ''' <remarks></remarks>
    Public Sub Preview(ByVal Druckvorlage As clsDruckvorlage)
        ' Errors during Print or AfterPreview are swallowed, so the caller gets no signal when the
        ' preview fails.
        AktDruckvorlage = Druckvorlage
        AktDruckvorlage.ConnectString = Me.ConnectString

        If AktDruckvorlage.FormNummer = RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck Then
            AktDruckvorlage.LoadFormVorgaben()
        Else
            AktDruckvorlage.Formatdatei = ProgVars.GetDateinameAllgemein(AktDruckvorlage.Formatdatei)
        End If

        StartLL(False)

        ' A PDF export target is added only when no export option exists yet, so an option already
        ' present is kept and not duplicated.
        If objLL.ExportOptions.Count = 0 Then
            objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportTarget, "PDF")
        End If

        objLL.AutoDestination = combit.ListLabel25.LlPrintMode.Preview

        Try
            objLL.Print()
            AktDruckvorlage.AfterPreview()

        Catch ex As Exception

        Finally
            EndLL()
        End Try

    End Sub

    ''' <summary>
    ''' Inkl. Möglichkeit der Mehrfach-Kopienangabe
    ''' </summary>
    ''' <param name="Druckvorlage"></param>
    ''' <param name="AnzahlKopien">0 = 1 Print, 1 = 2 Prints etc.</param>
    Public Sub Print(ByVal Druckvorlage As clsDruckvorlage, Optional ByVal AnzahlKopien As Integer = 0)
        ' AnzahlKopien counts extra runs: 0 prints once, and 2 prints three times.
        Print(Druckvorlage, AnzahlKopien, False)
    End Sub

    ''' <param name="DruckOptionenZeigen">True shows List &amp; Label's print options (printer, copies) first.</param>
    Public Sub Print(ByVal Druckvorlage As clsDruckvorlage, ByVal AnzahlKopien As Integer, ByVal DruckOptionenZeigen As Boolean)
        ' Runs the engine in normal print mode, optionally showing the print options dialog first.
        AktDruckvorlage = Druckvorlage
        AktDruckvorlage.ConnectString = Me.ConnectString

        If AktDruckvorlage.FormNummer = RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck Then
            AktDruckvorlage.LoadFormVorgaben()
        Else
            AktDruckvorlage.Formatdatei = ProgVars.GetDateinameAllgemein(AktDruckvorlage.Formatdatei)
        End If

        StartLL(False)

        ' The PDF target is added under its own Try so that a failing Add does not stop the print.
        Try
            objLL.ExportOptions.Add(combit.ListLabel25.LlExportOption.ExportTarget, "PDF")
        Catch ex As Exception

        End Try


        objLL.AutoDestination = combit.ListLabel25.LlPrintMode.Normal
        ' Set after StartLL, which resets AutoShowPrintOptions to False, so the caller's choice is
        ' what this run uses.
        objLL.AutoShowPrintOptions = DruckOptionenZeigen

        Try
            objLL.Print()
            ' Each extra copy is a full further Print call, so data and define events run again
            ' per copy; with AnzahlKopien 2 the loop runs for i = 1 and 2, giving three printouts
            ' in total.
            If AnzahlKopien > 0 Then
                For i = 1 To AnzahlKopien
                    objLL.Print()
                Next
            End If
            ' AfterPrinting follows only when every run finished; any exception skips it and is
            ' swallowed.
            AktDruckvorlage.AfterPrinting()
        Catch ex As Exception

        Finally
            ' LlPrintEnd on the engine core is called before EndLL disposes the object.
            If Not objLL Is Nothing Then objLL.Core.LlPrintEnd()
            EndLL()
        End Try


    End Sub


    ''' <summary>
    ''' Öffnet den Layouteditor mit den angegebenen Formatdaten
    ''' </summary>
    ''' <param name="FormNummer">Die FormularNummer der Vorlage</param>
    ''' <param name="VorlageNr">Die Nummer des Vorlagentyps</param>
    ''' <remarks></remarks>
    Public Overridable Sub OpenDesign(ByVal FormNummer As RegistrierteDruckvorlagen.DruckFormnummern, ByVal VorlageNr As Integer)

        ' The registry lookup decides the template: Nothing shows a message, and a returned
        ' template whose FormNummer differs from the requested one is ignored without notice.
        AktDruckvorlage = RegistrierteDruckvorlagen.GetDruckvorlage(FormNummer, VorlageNr)
        If Not AktDruckvorlage Is Nothing Then
            If AktDruckvorlage.FormNummer = FormNummer Then
                AktDruckvorlage.ConnectString = Me.ConnectString

                If FormNummer = RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck Then
                    AktDruckvorlage.LoadFormVorgaben()
                Else
                    AktDruckvorlage.Formatdatei = ProgVars.GetDateinameAllgemein(AktDruckvorlage.Formatdatei)
                End If

                ' True makes StartLL bind the design data set instead of the print data.
                StartLL(True)

                objLL.Design()

                EndLL()
            End If
        Else
            MsgBox("Ungültige FormNummer für Entwurf übergeben!")
        End If

    End Sub

    ''' <summary>
    ''' Das LL-Objekt
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WithEvents objLL As combit.ListLabel25.ListLabel
    ''' <summary>
    ''' WithEvents fields for the designer functions; StartLL assigns new instances on each call,
    ''' which attaches the EvaluateFunction handlers below to them.
    ''' </summary>
    Private WithEvents objLL_DLookup As combit.ListLabel25.DesignerFunction
    Private WithEvents objLL_DWriteDown As combit.ListLabel25.DesignerFunction
    Private WithEvents objLL_GetMWST As combit.ListLabel25.DesignerFunction
    Private WithEvents objLL_GetMitarbeiterName As combit.ListLabel25.DesignerFunction
    Private WithEvents objLL_GetZahlungsartenText As combit.ListLabel25.DesignerFunction
    Private WithEvents objLL_GetHauswährung As combit.ListLabel25.DesignerFunction

    ''' <summary>
    ''' Adapter reused by every DLookup call; it is created on first use with the connection string
    ''' current at that moment, and later calls only swap its command text.
    ''' </summary>
    Private objDALookup As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Command for DBUpdate; its connection is opened on first use and kept open for the life of
    ''' this instance.
    ''' </summary>
    Private objCmdWrite As SqlClient.SqlCommand
    ''' <summary>
    ''' Identifiers the current layout file uses, rebuilt on each StartLL and read by VariableUsed
    ''' and FieldUsed.
    ''' </summary>
    Private objUsedVars As Collection
    Private objUsedFields As Collection

    Private blnIsDemoversion As Boolean = True
    Public Overridable Property IsDemoversion() As Boolean
        Get
            Return blnIsDemoversion
        End Get
        Set(ByVal value As Boolean)
            blnIsDemoversion = value
        End Set
    End Property

    ''' <summary>
    ''' Configures objLL for the template in AktDruckvorlage, which must be set first: options,
    ''' master mode, paths, designer functions, project file, used identifiers and data source. Any
    ''' exception inside is shown in a message box and swallowed, so the caller continues with
    ''' whatever was configured up to that point.
    ''' </summary>
    Private Sub StartLL(ByVal isDesign As Boolean)
        Try
            ' A new engine is created only when none exists; because a finished job ends with
            ' EndLL clearing objLL, the next job begins with a fresh engine.
            If objLL Is Nothing Then
                objLL = New combit.ListLabel25.ListLabel
                objLL.LicensingInfo = "YOUR_LICENSING_INFO"
            End If

            objLL.AutoShowPrintOptions = False
            objLL.AutoShowSelectFile = False

            ' ArtikelBestellungDruck, AdressenKurzBrief, the three KassenBelegeDruck variants,
            ' KassenAbschlussDruck and KasseJahresAbrechnung pass their data as fields; every
            ' other form number uses AsVariables.
            Select Case AktDruckvorlage.FormNummer
                Case RegistrierteDruckvorlagen.DruckFormnummern.ArtikelBestellungDruck
                    objLL.AutoMasterMode = combit.ListLabel25.LlAutoMasterMode.AsFields
                Case RegistrierteDruckvorlagen.DruckFormnummern.AdressenKurzBrief
                    objLL.AutoMasterMode = combit.ListLabel25.LlAutoMasterMode.AsFields
                Case RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck,
                     RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck_A4,
                     RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck_A5
                    objLL.AutoMasterMode = combit.ListLabel25.LlAutoMasterMode.AsFields
                Case RegistrierteDruckvorlagen.DruckFormnummern.KassenAbschlussDruck,
                  RegistrierteDruckvorlagen.DruckFormnummern.KasseJahresAbrechnung
                    objLL.AutoMasterMode = combit.ListLabel25.LlAutoMasterMode.AsFields

                Case Else
                    objLL.AutoMasterMode = combit.ListLabel25.LlAutoMasterMode.AsVariables
            End Select


            objLL.Core.LlPreviewSetTempPath(ProgVars.LokalerPfad)
            ' LokalerPfad must end with a backslash because FORMULAR\ is appended directly:
            ' D:\App\ gives D:\App\FORMULAR\, while D:\App would give D:\AppFORMULAR\.
            objLL.Core.LlSetPrinterDefaultsDir(ProgVars.LokalerPfad & "FORMULAR\")

            objLL.CompressStorage = True
            objLL.MaxRTFVersion = &HFF00
            objLL.PreviewControl = Nothing
            objLL.Unit = combit.ListLabel25.LlUnits.Millimeter_1_100

            ' Designer function DBRead takes four mandatory string parameters, which its handler
            ' passes to DLookup as field, table, condition and default.
            objLL_DLookup = New combit.ListLabel25.DesignerFunction
            objLL_DLookup.FunctionName = "DBRead"
            objLL_DLookup.GroupName = "DORDEREL"
            objLL_DLookup.Description = "Sucht einen Wert aus der Datenbank heraus " & vbCrLf &
            "Param1: Feld das Selektiert werden soll - Param2: Tabelle in der sich das Feld befindet" & vbCrLf &
            "Param3: Bedingung für die Selektion - Param4: Defaultwert"

            With objLL_DLookup
                .MaximumParameters = 4
                .MinimalParameters = 4

                .Parameter1 = New combit.ListLabel25.DesignerFunctionParameter("Feld das Selektiert werden soll")
                .Parameter1.Type = combit.ListLabel25.LlParamType.String

                .Parameter2 = New combit.ListLabel25.DesignerFunctionParameter("Tabelle in der sich das Feld befindet")
                .Parameter2.Type = combit.ListLabel25.LlParamType.String

                .Parameter3 = New combit.ListLabel25.DesignerFunctionParameter("Bedingung für die Selektion")
                .Parameter3.Type = combit.ListLabel25.LlParamType.String

                .Parameter4 = New combit.ListLabel25.DesignerFunctionParameter("Defaultwert")
                .Parameter4.Type = combit.ListLabel25.LlParamType.String
            End With

            objLL.DesignerFunctions.Add(objLL_DLookup)

            objLL_GetMWST = New combit.ListLabel25.DesignerFunction
            objLL_GetMWST.FunctionName = "GetMwst"
            objLL_GetMWST.GroupName = "DORDEREL"
            objLL_GetMWST.Description = "Holt sich anhand des Mwst-Schlüssels den Mwst-Satz aus der Datenbank." & vbCrLf & _
            "Param1: Mwst-Schlüssel" & vbCrLf & _
            "Param2: String-Format" & vbCrLf & _
            "Param2: Defaultwert"

            ' The key arrives as Double and the format switch as Bool; the handler converts them
            ' with CDbl and CBool before calling GetMwst.
            With objLL_GetMWST
                .MaximumParameters = 3
                .MinimalParameters = 3

                .Parameter1 = New combit.ListLabel25.DesignerFunctionParameter("Mwst-Schlüssel")
                .Parameter1.Type = combit.ListLabel25.LlParamType.Double

                .Parameter2 = New combit.ListLabel25.DesignerFunctionParameter("String-Format?")
                .Parameter2.Type = combit.ListLabel25.LlParamType.Bool

                .Parameter3 = New combit.ListLabel25.DesignerFunctionParameter("Defaultwert")
                .Parameter3.Type = combit.ListLabel25.LlParamType.Double
            End With

            objLL.DesignerFunctions.Add(objLL_GetMWST)

            objLL_GetMitarbeiterName = New combit.ListLabel25.DesignerFunction
            objLL_GetMitarbeiterName.FunctionName = "GetMitarbeitername"
            objLL_GetMitarbeiterName.GroupName = "DORDEREL"
            objLL_GetMitarbeiterName.Description = "Holt sich anhand der Adress-Nummer den Mitarbeiternamen aus der Datenbank." & vbCrLf & _
            "Param1: AdrNummer des Mitarbeiters (nicht ID)"

            ' Exactly one parameter, the address number, which the handler passes on as a Double.
            With objLL_GetMitarbeiterName
                .MinimalParameters = 1
                .MaximumParameters = 1

                .Parameter1 = New combit.ListLabel25.DesignerFunctionParameter("AdrNummer")
                .Parameter1.Type = combit.ListLabel25.LlParamType.Double
            End With

            objLL.DesignerFunctions.Add(objLL_GetMitarbeiterName)

            objLL_GetZahlungsartenText = New combit.ListLabel25.DesignerFunction
            objLL_GetZahlungsartenText.FunctionName = "GetZahlungsartenText"
            objLL_GetZahlungsartenText.GroupName = "DORDEREL"
            objLL_GetZahlungsartenText.Description = "Holt sich anhand der KassenNr und BelegNr den die Zahlungsarten aus der Datenbank." & vbCrLf & _
            "Param1: BelegNr" & vbCrLf & _
            "Param2: KassenNr"

            With objLL_GetZahlungsartenText
                .MaximumParameters = 2
                .MinimalParameters = 2

                .Parameter1 = New combit.ListLabel25.DesignerFunctionParameter("BelegNr")
                .Parameter1.Type = combit.ListLabel25.LlParamType.Double

                .Parameter2 = New combit.ListLabel25.DesignerFunctionParameter("KassenNr")
                .Parameter2.Type = combit.ListLabel25.LlParamType.Double
            End With

            objLL.DesignerFunctions.Add(objLL_GetZahlungsartenText)


            objLL_GetHauswährung = New combit.ListLabel25.DesignerFunction
            objLL_GetHauswährung.FunctionName = "GetHauswährung"
            objLL_GetHauswährung.GroupName = "DORDEREL"
            objLL_GetHauswährung.Description = "Holt sich die aktuelle Hauswährung aus dem System"

            ' Takes no parameters; the handler returns the house currency from the global
            ' variables.
            With objLL_GetHauswährung
                .MaximumParameters = 0
                .MinimalParameters = 0
            End With

            objLL.DesignerFunctions.Add(objLL_GetHauswährung)


            objLL_DWriteDown = New combit.ListLabel25.DesignerFunction
            objLL_DWriteDown.FunctionName = "DBUpdate"
            objLL_DWriteDown.GroupName = "DORDEREL"
            objLL_DWriteDown.Description = "Aktualisiert einen Wert in der Datenbank " & vbCrLf & _
            "Param1: Feldname für Aktualisierung - Param2: Neuer Wert (bei Strings in ''!) " & vbCrLf & _
            "Param3: Tabelle in der sich das Feld befindet - Param4: Bedingung für die Aktualisierung"

            With objLL_DWriteDown

                ' Declared with ResultType All, but the handler sets String at evaluation time and
                ' returns the written value.
                .ResultType = combit.ListLabel25.LlParamType.All

                .MaximumParameters = 4
                .MinimalParameters = 4

                .Parameter1 = New combit.ListLabel25.DesignerFunctionParameter("Feldname für Aktualisierung")
                .Parameter1.Type = combit.ListLabel25.LlParamType.String

                .Parameter2 = New combit.ListLabel25.DesignerFunctionParameter("Neuer Wert (bei Strings in ''!) ")
                .Parameter2.Type = combit.ListLabel25.LlParamType.String

                .Parameter3 = New combit.ListLabel25.DesignerFunctionParameter("Tabelle in der sich das Feld befindet")
                .Parameter3.Type = combit.ListLabel25.LlParamType.String

                .Parameter4 = New combit.ListLabel25.DesignerFunctionParameter("Bedingung für die Aktualisierung")
                .Parameter4.Type = combit.ListLabel25.LlParamType.String

            End With

            objLL.DesignerFunctions.Add(objLL_DWriteDown)

            ' Project type and file come from the template; a missing file only triggers a
            ' message, and the variable scan below then falls back to an empty list.
            objLL.AutoProjectType = AktDruckvorlage.Art
            objLL.AutoProjectFile = AktDruckvorlage.Formatdatei

            If Not IO.File.Exists(objLL.AutoProjectFile) Then
                MsgBox("Die Vorlagendatei " & objLL.AutoProjectFile & " existiert nicht. Bitte kontaktieren Sie den DORDEREL Support")
            End If

            Dim arlTemp As List(Of String)
            Try
                ' If reading the variable identifiers fails, the list stays empty, which makes
                ' VariableUsed answer True for every name.
                arlTemp = objLL.Core.LlGetUsedIdentifiers(objLL.AutoProjectFile, combit.ListLabel25.LlIdentifierType.Variables)
            Catch ex As System.Exception
                arlTemp = New List(Of String)()
            End Try

            objUsedVars = New Collection
            objUsedFields = New Collection

            ' Collection keys must be unique and compare case-insensitively, so a name listed
            ' twice raises an exception that ends StartLL in the outer Catch before the data
            ' source is set.
            For Each VarName As String In arlTemp
                objUsedVars.Add(VarName, VarName)
            Next

            ' This second scan has no Try of its own, so a failure here skips the rest of StartLL
            ' through the outer Catch and leaves objUsedFields empty.
            arlTemp = objLL.Core.LlGetUsedIdentifiers(objLL.AutoProjectFile)

            For Each FieldName As String In arlTemp
                objUsedFields.Add(FieldName, FieldName)
            Next

            ' Design mode binds the template's design data set and the print modes bind its real
            ' data; DataMember picks the table within either set.
            If isDesign Then
                objLL.DataSource = AktDruckvorlage.GetDesignDataSet()
            Else
                objLL.DataSource = AktDruckvorlage.GetDataSet
            End If

            objLL.DataMember = AktDruckvorlage.DataMember

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Disposes the engine, ignoring errors from Dispose, and always clears objLL, so SetVariable,
    ''' SetField and the Init methods have no engine until the next StartLL.
    ''' </summary>
    Private Sub EndLL()
        If Not objLL Is Nothing Then
            ' Wenns tuts ist auch gut!
            Try
                objLL.Dispose()
            Catch ex As Exception

            End Try
        End If

        objLL = Nothing
    End Sub

    ''' <summary>
    ''' Der Lokale Arbeitspfad (muss zwingend mit "\" enden!), Formulare werden im Unterpfad FORMULAR gesucht
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property LokalerPfad() As String
        Get
            Return ProgVars.LokalerPfad
        End Get
        Set(ByVal value As String)
            ProgVars.LokalerPfad = value
        End Set
    End Property

    ''' <summary>
    ''' Der Pfad auf dem Datenträger auf dem die Datenbank liegt, wird durch dieses objekt nicht verwendet, nur als line-through geführt.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property Datenpfad() As String
        Get
            Return ProgVars.Datenpfad
        End Get
        Set(ByVal value As String)
            ProgVars.Datenpfad = value
        End Set
    End Property

    Private strConnectString As String
    ''' <summary>
    ''' Der Verbindungs-String zur Datenbank (ConnectString)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property ConnectString() As String
        Get
            Return strConnectString
        End Get
        Set(ByVal value As String)
            ' On the first assignment, while ProgVars is still Nothing, the value also configures
            ' the shared SQL connection and ProgVars is taken from the application's path object.
            ' Later assignments leave both alone, so the shared connection keeps the first value.
            If ProgVars Is Nothing Then
                Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString = value
                ProgVars = Quatero.Basis.App.ProgPfad
            End If
            strConnectString = value
            ' Every assignment also updates the application setting DBConnect and the article
            ' data-access connection string, which changes them for other code as well.
            My.Settings.Item("DBConnect") = value
            LiBraS.Artikel.Datenzugriff.clsDBConnect.ConnectString = value
        End Set
    End Property


    Private strODBCConnect As String
    ''' <summary>
    ''' Lp-Apis automatisch konvertierter String zum ODBC-Connect (httpsÜ://www.connectionstrings.com )
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property ODBCConnectString() As String
        Get
            Return strODBCConnect
        End Get
        Set(ByVal value As String)
            strODBCConnect = value

            ' Keeps the ODBC text as given and assigns its converted form to ConnectString, which
            ' triggers all of that setter's side effects.
            ConnectString = Quatero.Basis.Datenbank.SqlHilf.GetSQLADOString(strODBCConnect)
        End Set
    End Property
#Region "ListLabel-EventHandler"
    Private Sub LLNewPage(ByVal sender As Object, ByVal e As combit.ListLabel25.AutoDefineNewPageEventArgs) _
    Handles objLL.AutoDefineNewPage
        ' Each engine event is passed unchanged to the current template, which must be set while
        ' the engine runs; every entry point assigns it before StartLL.
        AktDruckvorlage.LLNewPage(sender, e)
    End Sub
    Private Sub LLNewLine(ByVal sender As Object, ByVal e As combit.ListLabel25.AutoDefineNewLineEventArgs) _
    Handles objLL.AutoDefineNewLine
        AktDruckvorlage.LLNewLine(sender, e)
    End Sub
    Private Sub LLDefineVariable(ByVal sender As Object, ByVal e As combit.ListLabel25.AutoDefineElementEventArgs) _
    Handles objLL.AutoDefineVariable
        AktDruckvorlage.LLDefineVariable(sender, e)
    End Sub
    Private Sub LLDefineField(ByVal sender As Object, ByVal e As combit.ListLabel25.AutoDefineElementEventArgs) _
    Handles objLL.AutoDefineField
        AktDruckvorlage.LLDefineField(sender, e)
    End Sub
    Private Sub LLVariableHilfe(ByVal sender As Object, ByVal e As combit.ListLabel25.VariableHelpTextEventArgs) _
    Handles objLL.VariableHelpText
        AktDruckvorlage.LLVariableHilfe(sender, e)
    End Sub

    Private Sub objLL_DLookup_EvaluateFunction(ByVal sender As Object, ByVal e As combit.ListLabel25.EvaluateFunctionEventArgs) Handles objLL_DLookup.EvaluateFunction
        ' Returns DLookup's string result: the first column of the first row, the default when no
        ' row matches, or DBREADFAIL when the query fails.
        e.ResultType = combit.ListLabel25.LlParamType.String
        Dim NV As Boolean
        e.ResultValue = DLookup(CStr(e.Parameter1), CStr(e.Parameter2), CStr(e.Parameter3), CStr(e.Parameter4), NV)
    End Sub

    Private Sub objLL_GetZahlungsartenText_EvaluateFunction(ByVal Sender As Object, ByVal e As combit.ListLabel25.EvaluateFunctionEventArgs) Handles objLL_GetZahlungsartenText.EvaluateFunction
        e.ResultType = combit.ListLabel25.LlParamType.String
        ' CLng rounds the engine's numeric parameters to whole numbers before the query; BelegNr
        ' comes first, matching the designer parameter order.
        e.ResultValue = GetZahlungsartenText(CLng(e.Parameter1), CLng(e.Parameter2))
    End Sub

    Private Sub objLL_GetMitarbeitername_EvaluateFunction(ByVal Sender As Object, ByVal e As combit.ListLabel25.EvaluateFunctionEventArgs) Handles objLL_GetMitarbeiterName.EvaluateFunction
        e.ResultType = combit.ListLabel25.LlParamType.String
        e.ResultValue = GetMitarbeitername(CDbl(e.Parameter1))
    End Sub
    Private Sub objLL_GetMWST_EvaluateFunction(ByVal Sender As Object, ByVal e As combit.ListLabel25.EvaluateFunctionEventArgs) Handles objLL_GetMWST.EvaluateFunction
        e.ResultType = combit.ListLabel25.LlParamType.String
        ' The result is always typed String, so even an unformatted rate reaches the layout as
        ' text.
        e.ResultValue = GetMwst(CDbl(e.Parameter1), CBool(e.Parameter2), CDbl(e.Parameter3))
    End Sub
    Private Sub objLL_GetHauswährung_EvaluateFunction(ByVal Sender As Object, ByVal e As combit.ListLabel25.EvaluateFunctionEventArgs) Handles objLL_GetHauswährung.EvaluateFunction
        e.ResultType = combit.ListLabel25.LlParamType.String
        e.ResultValue = Belletra.Basis.Variables.GlobalVar.HausWährung
    End Sub
#End Region

#Region "Funktions-Implementierungen für Designer"
    ''' <summary>
    ''' Key 1 gives GlobalVar.Mwst_Voll, 2 gives Mwst_Halb, 3 gives zero, and any other key,
    ''' including 1.5, gives DefaultWert. With StringFormat the value is multiplied by 100 and
    ''' suffixed with %, so 0.25 becomes 25%; both branches use the current culture's number
    ''' formatting.
    ''' </summary>
    Private Function GetMwst(ByVal Schlüssel As Double, ByVal StringFormat As Boolean, ByVal DefaultWert As Double) As String
        Dim dblWert As Double
        Select Case Schlüssel
            Case 1
                dblWert = Belletra.Basis.Variables.GlobalVar.Mwst_Voll
            Case 2
                dblWert = Belletra.Basis.Variables.GlobalVar.Mwst_Halb
            Case 3
                dblWert = 0
            Case Else
                dblWert = DefaultWert
        End Select

        If StringFormat Then
            Return (dblWert * 100).ToString & "%"
        Else
            Return dblWert.ToString
        End If
    End Function

    ''' <summary>
    ''' CInt rounds half to even, so 12.5 and 12.0 both become 12. Only addresses with Gruppe 4 are
    ''' searched, the number text is passed to NZ as its alternative, and that text is also returned
    ''' when the lookup throws.
    ''' </summary>
    Private Function GetMitarbeitername(ByVal AdrNummer As Double) As Object
        Try
            Return Quatero.Basis.Datentypen.UtilString.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("Suchname", "Adressen", "Gruppe=4 and Nummer=" & CInt(AdrNummer)), CInt(AdrNummer).ToString)
        Catch ex As Exception
            Return CInt(AdrNummer).ToString
        End Try
    End Function

    Private Function GetZahlungsartenText(ByVal BelegNr As Long, ByVal KassenNr As Long) As String

        ' Opens its own connection from ConnectString on each call, independent of the cached
        ' DLookup adapter.
        Dim objCon As New SqlClient.SqlConnection(ConnectString)
        objCon.Open()
        Dim objCmd As SqlClient.SqlCommand = objCon.CreateCommand
        objCmd.CommandText = "SELECT ZahlungsArt FROM Kassenzahlungen WHERE KassenNr = @KassenNr and BelegNr = @BelegNr"
        objCmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
        objCmd.Parameters.Add("@BelegNr", SqlDbType.Int).Value = BelegNr

        Dim objDA As New SqlClient.SqlDataAdapter(objCmd)
        Dim objDT As New DataTable
        ' A failing Fill is ignored, leaving the table empty, so the result is an empty string.
        Try
            objDA.Fill(objDT)
        Catch ex As Exception

        End Try

        Dim strZA As String
        ' Payment texts are joined with a comma and a space in row order; rows holding 0 and 2
        ' give Bar, Kreditkarte.
        If objDT.Rows.Count > 0 Then
            strZA = GetZahlungsartText(CInt(objDT.Rows(0).Item(0)))

            For i = 1 To objDT.Rows.Count - 1
                strZA = strZA & ", " & GetZahlungsartText(CInt(objDT.Rows(i).Item(0)))
            Next

        Else
            strZA = ""
        End If

        Try
            objCon.Close()
        Catch ex As Exception

        End Try

        Return strZA

    End Function

    ''' <summary>
    ''' Codes without a case, such as 5 or 10, fall out of the Select and return Nothing, which
    ''' appears as an empty entry in the joined text.
    ''' </summary>
    Private Function GetZahlungsartText(ByVal Zahlart As Integer) As String

        Select Case Zahlart
            Case 0
                Return "Bar"
            Case 1
                Return "Lastschrift"
            Case 2
                Return "Kreditkarte"
            Case 3
                Return "EC"
            Case 4
                Return "Lieferschein"
            Case 6
                Return "Bücherscheck"
            Case 7
                Return "Rechnung"
            Case 8
                Return "Geldkarte"
            Case 9
                Return "Maestro"
        End Select
    End Function

    ''' <summary>
    ''' Builds the SELECT from the four strings as given and returns the first column of the first
    ''' row as text. A matching row clears NichtVorhanden, and DBNull yields an empty string through
    ''' the function-name assignment. No row returns DefaultWert and sets NichtVorhanden; a failing
    ''' query returns DBREADFAIL and leaves the flag unchanged.
    ''' </summary>
    Private Function DLookup(ByVal Feld As String, ByVal Tabelle As String, ByVal Where As String, ByVal DefaultWert As String, Optional ByRef NichtVorhanden As Boolean = False) As String

        If objDALookup Is Nothing Then
            objDALookup = New SqlClient.SqlDataAdapter("SELECT " & Feld & " FROM " & Tabelle & " WHERE " & Where, ConnectString)
        Else
            objDALookup.SelectCommand.CommandText = "SELECT " & Feld & " FROM " & Tabelle & " WHERE " & Where
        End If

        Dim objDT As New DataTable

        Try
            objDALookup.Fill(objDT)
        Catch ex As Exception
            Return "DBREADFAIL"
        End Try

        If objDT.Rows.Count > 0 Then
            NichtVorhanden = False
            If IsDBNull(objDT.Rows(0).Item(0)) Then
                DLookup = ""
            Else
                Return objDT.Rows(0).Item(0)
            End If
        Else
            NichtVorhanden = True
            Return DefaultWert
        End If

    End Function

    Private Sub objLL_DWriteDown_EvaluateFunction(ByVal sender As Object, ByVal e As combit.ListLabel25.EvaluateFunctionEventArgs) Handles objLL_DWriteDown.EvaluateFunction

        ' The command and its connection are created once and stay open; later calls only replace
        ' the command text.
        If objCmdWrite Is Nothing Then
            objCmdWrite = New SqlClient.SqlCommand
            objCmdWrite.Connection = New SqlClient.SqlConnection(ConnectString)
            objCmdWrite.Connection.Open()
        End If

        e.ResultType = combit.ListLabel25.LlParamType.String

        Try
            ' The new value is wrapped in single quotes, so every column is written as a string
            ' literal; Parameter1 names the column, Parameter3 the table and Parameter4 the WHERE
            ' condition.
            objCmdWrite.CommandText = "UPDATE " & e.Parameter3 & " SET " & e.Parameter1 & "='" & e.Parameter2 & "' WHERE " & e.Parameter4
            objCmdWrite.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Fehler bei DBUpdate ausführung: " & ex.Message)
        End Try

        ' The designer always gets back the value it tried to write, even when the update failed
        ' and only a message box was shown.
        e.ResultValue = e.Parameter2

    End Sub
#End Region

#Region "Verwendung von Variablen und Feldern"
    ''' <summary>
    ''' Starts as True and is read and written only through VariablenFürFormGestaltung.
    ''' </summary>
    Private blnVariablenFürFormGestaltung As Boolean = True
    ''' <summary>
    ''' Writes the value into the engine's variables only when InListUndLabelAnzeigen is True; an
    ''' existing name is overwritten and a new one is added. Any exception, including the one raised
    ''' when objLL is Nothing, is swallowed.
    ''' </summary>
    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, _
                           ByVal InListUndLabelAnzeigen As Boolean, _
                            ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        If InListUndLabelAnzeigen Then
            Try
                If objLL.Variables.Contains(VariablenName) Then
                    objLL.Variables.Item(VariablenName) = Wert
                Else
                    objLL.Variables.Add(VariablenName, Wert)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for Double values; the remaining typed overloads differ only in the type of
    ''' Wert.
    ''' </summary>
    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, _
                            ByVal InListUndLabelAnzeigen As Boolean, _
                            ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        If InListUndLabelAnzeigen Then
            Try
                If objLL.Variables.Contains(VariablenName) Then
                    objLL.Variables.Item(VariablenName) = Wert
                Else
                    objLL.Variables.Add(VariablenName, Wert)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, _
                            ByVal InListUndLabelAnzeigen As Boolean, _
                            ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        If InListUndLabelAnzeigen Then
            Try
                If objLL.Variables.Contains(VariablenName) Then
                    objLL.Variables.Item(VariablenName) = Wert
                Else
                    objLL.Variables.Add(VariablenName, Wert)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, _
                           ByVal InListUndLabelAnzeigen As Boolean, _
                           ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        If InListUndLabelAnzeigen Then
            Try
                If objLL.Variables.Contains(VariablenName) Then
                    objLL.Variables.Item(VariablenName) = Wert
                Else
                    objLL.Variables.Add(VariablenName, Wert)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, _
                           ByVal InListUndLabelAnzeigen As Boolean, _
                           ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        If InListUndLabelAnzeigen Then
            Try
                If objLL.Variables.Contains(VariablenName) Then
                    objLL.Variables.Item(VariablenName) = Wert
                Else
                    objLL.Variables.Add(VariablenName, Wert)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub


    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Image, ByVal PlatzhalterFürText As String, _
                           ByVal InListUndLabelAnzeigen As Boolean, _
                           ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        If InListUndLabelAnzeigen Then
            Try
                If objLL.Variables.Contains(VariablenName) Then
                    objLL.Variables.Item(VariablenName) = Wert
                Else
                    objLL.Variables.Add(VariablenName, Wert)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, _
                           ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        ' Overloads without InListUndLabelAnzeigen pass True, so the value is always handed to the
        ' engine.
        SetVariable(VariablenName, Wert, PlatzhalterFürText, True, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub
    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, _
                       ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, True, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, _
                            ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, True, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, _
                          ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, True, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, _
                          ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, True, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Image, ByVal PlatzhalterFürText As String, _
                          ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean) Implements Interfaces.IVariablenÜbergabe.SetVariable
        SetVariable(VariablenName, Wert, PlatzhalterFürText, True, PlatzhalterWählbar, PlatzhalterFürDateiname)
    End Sub

    Public Sub SetVariableMitEingabe(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, _
                          ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean, ByVal DefaultEingabeWert As String, _
                          ByVal PlatzhalterAbschluß As String) Implements Interfaces.IVariablenÜbergabe.SetVariableMitEingabe
    End Sub

    Public Sub InitVariablen() Implements Interfaces.IVariablenÜbergabe.InitVariablen
        ' Needs a live engine; called before StartLL or after EndLL, it throws because objLL is
        ' Nothing.
        objLL.Variables.Clear()
    End Sub

    ''' <summary>
    ''' Help-text adapter and table cache, filled on the first SetHilfetext call for the form number
    ''' current at that moment.
    ''' </summary>
    Private objDAHilfetexte As tblDruck_Formulartypen_VarFields_HilfeTableAdapters.Druck_Formulartypen_VarFields_HilfeTableAdapter
    Private objDTHilfetexte As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable

    Public Sub SetHilfetext(ByVal Varname As String, ByVal Hilfetext As String) Implements Interfaces.IVariablenÜbergabe.SetHilfetext
        ' Later calls reuse the table loaded for the first form number, so after AktDruckvorlage
        ' changes, rows of the new form number are not found there and are added instead.
        If objDAHilfetexte Is Nothing Then
            objDAHilfetexte = New tblDruck_Formulartypen_VarFields_HilfeTableAdapters.Druck_Formulartypen_VarFields_HilfeTableAdapter()
            objDTHilfetexte = objDAHilfetexte.GetDataByFormTypID(AktDruckvorlage.FormNummer)
        End If
        Dim rsDaten As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeRow = objDTHilfetexte.FindByFormTypIDFeldName(AktDruckvorlage.FormNummer, Varname)
        ' A missing row is added and the whole table is saved; an existing row is written back
        ' only when its text differs.
        If rsDaten Is Nothing Then
            objDTHilfetexte.AddDruck_Formulartypen_VarFields_HilfeRow(AktDruckvorlage.FormNummer, Varname, Hilfetext)
            objDAHilfetexte.Update(objDTHilfetexte)
        Else
            ' Under Option Compare Text this comparison ignores case, so a help text that differs
            ' only in letter case is not saved.
            If rsDaten.Beschreibung <> Hilfetext Then
                rsDaten.Beschreibung = Hilfetext
                objDAHilfetexte.Update(rsDaten)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A name counts as used when some layout identifier starts with it, compared
    ''' case-insensitively: with Kunde.Name in the list, Kunde is used but Name is not, since InStr
    ''' finds it at position 7. A missing or empty list makes every name count as used.
    ''' </summary>
    Public Function VariableUsed(ByVal Name As String) As Boolean Implements Interfaces.IVariablenÜbergabe.VariableUsed
        If Not objUsedVars Is Nothing AndAlso objUsedVars.Count > 0 Then
            For Each ItemName As String In objUsedVars
                If InStr(ItemName, Name, CompareMethod.Text) = 1 Then
                    Return True
                End If
            Next
            Return False
        Else
            Return True
        End If
    End Function

    Private blnVariablenFürDateinameerzeugung As Boolean
    ''' <summary>
    ''' Gibt an, ob die Variablen die mithilfe der Interfaceversion gesetzt werden auch für
    ''' die Gestaltung der Vorlage in der Vorlagendatei angezeigt werden oder nicht.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property VariablenFürFormGestaltung() As Boolean Implements Interfaces.IVariablenÜbergabe.VariablenFürFormGestaltung
        Get
            Return blnVariablenFürFormGestaltung
        End Get
        Set(ByVal value As Boolean)
            blnVariablenFürFormGestaltung = value
        End Set
    End Property

    Public Property VariablenFürDateinameerzeugung() As Boolean Implements Interfaces.IVariablenÜbergabe.VariablenFürDateinameerzeugung
        Get
            Return blnVariablenFürDateinameerzeugung
        End Get
        Set(ByVal value As Boolean)
            blnVariablenFürDateinameerzeugung = value
        End Set
    End Property

    Public Sub SetField(ByVal Fieldname As String, ByVal Wert As String) Implements Interfaces.IFelderÜbergabe.SetField
        ' Adds without checking for an existing name and without a Try, unlike SetVariable, so it
        ' throws when objLL is Nothing.
        objLL.Fields.Add(Fieldname, Wert)
    End Sub

    Public Sub SetField(ByVal Fieldname As String, ByVal Wert As Double) Implements Interfaces.IFelderÜbergabe.SetField
        objLL.Fields.Add(Fieldname, Wert)
    End Sub

    Public Sub SetField(ByVal Fieldname As String, ByVal Wert As Date) Implements Interfaces.IFelderÜbergabe.SetField
        objLL.Fields.Add(Fieldname, Wert)
    End Sub

    Public Sub SetField(ByVal Fieldname As String, ByVal Wert As Integer) Implements Interfaces.IFelderÜbergabe.SetField
        objLL.Fields.Add(Fieldname, Wert)
    End Sub

    Public Sub SetField(ByVal Fieldname As String, ByVal Wert As Boolean) Implements Interfaces.IFelderÜbergabe.SetField
        objLL.Fields.Add(Fieldname, Wert)
    End Sub

    Public Sub SetField(ByVal Fieldname As String, ByVal Wert As Image) Implements Interfaces.IFelderÜbergabe.SetField
        objLL.Fields.Add(Fieldname, Wert)
    End Sub

    Public Sub InitFelder() Implements Interfaces.IFelderÜbergabe.InitFelder
        objLL.Fields.Clear()
    End Sub

    Public Function FieldUsed(ByVal Fieldname As String) As Boolean Implements Interfaces.IFelderÜbergabe.FieldUsed
        ' Same prefix rule as VariableUsed, applied to the identifiers from the field scan.
        If Not objUsedFields Is Nothing AndAlso objUsedFields.Count > 0 Then
            For Each ItemName As String In objUsedFields
                If InStr(ItemName, Fieldname, CompareMethod.Text) = 1 Then
                    Return True
                End If
            Next
            Return False
        Else
            Return True
        End If
    End Function
#End Region

End Class
