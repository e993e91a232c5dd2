Option Compare Text

Imports System.IO
Imports System.IO.Compression
Imports Ionic.Zip
Imports System.Xml

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Registry
Imports Quatero.Warenkorb


''' <summary>Basisklasse für die Kapselung von Importdateien
''' </summary>
Public MustInherit Class clsBaseFileImportExport

  ''' <summary>Alle bekannten Typen von Schnittstellendateiarten
  ''' </summary>
  Public Enum TypSchnittstellendateiArt
  ''' <summary>Nicht bekannt
  ''' </summary>
    unbekannt
  ''' <summary>RD-Gruppe UGS
  ''' </summary>
    UGS
  ''' <summary>RD-Gruppe UGL
  ''' </summary>
    UGL
  ''' <summary>RD-Gruppe UGL Erweiterternt
  ''' </summary>
    UGLErweitert
  ''' <summary>Doozer Excel
  ''' </summary>
    DoozerExcel
  ''' <summary>Open Project Daten
  ''' </summary>
    OpenProjectDocument
  ''' <summary>Mobile Offer
  ''' </summary>
    MobileOffer
  ''' <summary>quatero Projektauftrag xml
  ''' </summary>
    QuateroProjektauftrag
  ''' <summary>quatero Projektauftrag xml exportiert mit QuateroPJExport
  ''' </summary>
    QuateroProjektauftrag_MDB
  ''' <summary>quatero Regieauftrag xml
  ''' </summary>
    QuateroRegieauftrag
  ''' <summary>quatero Regieauftrag exportiert mit QuateroPJExport
  ''' </summary>
    QuateroRegieauftrag_MDB
  ''' <summary>WWS Auftrag Empfang
  ''' </summary>
    AufmaßApp_Empfang
  ''' <summary>WWS Auftrag Senden
  ''' </summary>
    AufmaßApp_Senden
  ''' <summary>Doozer CSV
  ''' </summary>
    DoozerCSV
  End Enum


#Region " Dokumenteigenschaften "
  ''' <summary>Hausklassenkürzel mit dem der Import vorbelegt werden soll
  ''' </summary>
  Public Overridable Property VorgabeHKZ As String

#End Region

#Region " Extrahieren aus einem Zip File "
  ''' <summary>Extrahiert alle Dateien aus einer ZIP Datei in das Zielverzeichnis
  ''' und übergibt die Namenliste
  ''' </summary>
  ''' <param name="Dateiname">Das Dateiname des ZIP Files</param>
  ''' <param name="Zielverzeichnis">Das Zielverzeichnis in dem die Dateien
  ''' abgelegt werden sollen</param>
  ''' <param name="FileList">Das Array, in das die extrahierten Dateinamen
  ''' hineinkopiert werden sollen</param>
  Public Shared Sub UnzipFile(ByVal Dateiname As String, ByVal Zielverzeichnis As String, ByRef FileList() As String)
    Dim z As New Ionic.Zip.ZipFile(Dateiname)
    Dim i As Integer = 0

    ' Every entry name is checked before anything is extracted. If one entry resolves outside
    ' the target directory, no file is written and an IOException is raised.
    For Each d As String In z.EntryFileNames
      If Not LiegtInVerzeichnis(Zielverzeichnis, d) Then
        Throw New IOException("Der Eintrag '" & d & "' liegt außerhalb des Zielverzeichnisses.")
      End If
    Next

    ' Existing files with the same name are overwritten without asking.
    z.ExtractAll(Zielverzeichnis, ExtractExistingFileAction.OverwriteSilently)
    ' FileList gets exactly one slot per entry, directory entries included. An archive without
    ' entries gives an empty array.
    ReDim FileList(z.EntryFileNames.Count - 1)
    For Each d As String In z.EntryFileNames
      ' The path is built by plain concatenation, so Zielverzeichnis must end with a separator.
      ' "C:\Temp\" plus "a.ugl" gives "C:\Temp\a.ugl".
      FileList(i) = Zielverzeichnis & d
      i += 1
    Next
  End Sub

  ''' <summary>Prüft, ob ein Eintragsname innerhalb des Zielverzeichnisses bleibt
  ''' </summary>
  Private Shared Function LiegtInVerzeichnis(ByVal Zielverzeichnis As String, ByVal Eintrag As String) As Boolean
    ' An empty or missing target directory is checked as the current directory.
    Dim strBasis As String = Path.GetFullPath(If(String.IsNullOrEmpty(Zielverzeichnis), ".", Zielverzeichnis))
    ' The trailing separator makes the prefix test match whole folder names only. A base of
    ' "C:\Temp\" rejects "C:\Temp2\x.txt", which a bare "C:\Temp" would accept.
    If Not strBasis.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
      strBasis &= Path.DirectorySeparatorChar
    End If
    ' GetFullPath resolves ".." segments, so "..\x.txt" under "C:\Temp\" becomes "C:\x.txt" and
    ' fails the prefix test. A rooted entry name replaces the base in Path.Combine and is
    ' rejected the same way.
    Dim strZiel As String = Path.GetFullPath(Path.Combine(strBasis, Eintrag))
    ' Case is ignored, as Windows paths do.
    Return strZiel.StartsWith(strBasis, StringComparison.OrdinalIgnoreCase)
  End Function
#End Region

#Region " Properties "
  ''' <summary>Übergeordnetes Schnittstellenmodel
  ''' </summary>
  Public Property ParentSchnittstellenModel As Object

  ''' <summary>Referenz auf das Model
  ''' </summary>
  Public Overridable ReadOnly Property Model As Object

  ''' <summary>Dateiname der Importdatei
  ''' </summary>
  Public Overridable Property Dateiname As String
    Get
      Return strDateiname
    End Get
    Set(ByVal value As String)
      strDateiname = value
      PropertyChanged("Dateiname")
    End Set
  End Property
    Private strDateiname As String = ""

  ''' <summary>Ermitteln, ob die Datei berechnet werden kann oder nicht
  ''' </summary>
  Public Overridable Function CanComputeFile(ByVal Dateiname As String) As Boolean
    Return False
  End Function

  ''' <summary>Schnittstellendateiartermittlung für XML Datei
  ''' </summary>
  ''' <param name="Dateiname">für XML Datei</param>
  ''' <returns>DSTypSchnittstellendateiArt</returns>
  Public Shared Function GetXMLDocumentType(ByVal Dateiname As String, Optional ByRef ResultObject As Object = Nothing) As TypSchnittstellendateiArt
    Dim xmldoc As New XmlDocument
    Dim xmlNode1 As XmlNode
    Dim xmlNodeSubEntry As XmlNode

    Try
      ' A file that cannot be read or is not well-formed XML is reported as unbekannt instead of
      ' raising.
      xmldoc.Load(Dateiname)
    Catch ex As Exception
      Return TypSchnittstellendateiArt.unbekannt
    End Try

    Try
      xmlNodeSubEntry = xmldoc.Item("quatero")
      xmlNode1 = xmlNodeSubEntry.Item("system")
      xmlNodeSubEntry = xmlNodeSubEntry.Item("Vorgaenge")

      ' EXPID "1" means Senden and "2" means Empfang. Any other value, or a missing
      ' quatero/system element (whose lookup throws into the empty Catch), falls through to the
      ' next test. Only these two cases hand the loaded document back in ResultObject, so
      ' callers need not load the file again.
      Select Case clsXMLObjectPropertyConnector.GetAttribute(xmlNode1, "EXPID", "")
        Case "1"
          ResultObject = xmldoc
          Return TypSchnittstellendateiArt.AufmaßApp_Senden
        Case "2"
          ResultObject = xmldoc
          Return TypSchnittstellendateiArt.AufmaßApp_Empfang
      End Select
    Catch ex As Exception
    End Try

    Try
      ' A quateroPJExport root element marks a project order; ResultObject stays unchanged here.
      xmlNode1 = xmldoc.Item("quateroPJExport")
      If xmlNode1 IsNot Nothing Then
        Return TypSchnittstellendateiArt.QuateroProjektauftrag
      End If
    Catch ex As Exception
    End Try

    Return TypSchnittstellendateiArt.unbekannt
  End Function

  ''' <summary>Schnittstellendateiartermittlung
  ''' </summary>
  ''' <param name="Filename">für alle Dateitypen</param>
  ''' <returns>DSTypSchnittstellendateiArt</returns>
  Public Shared Function GetDateityp(ByVal Filename As String) As TypSchnittstellendateiArt
    Dim ftstream As FileStream
    Dim ptstream As StreamReader
    Dim htstream As String
    Dim dsResult As TypSchnittstellendateiArt

    ' Initialisierung
    dsResult = TypSchnittstellendateiArt.unbekannt
    Try
      ' Option Compare Text makes the extension tests case-insensitive, so ".XLSX" matches as
      ' well.
      If Path.GetExtension(Filename) = ".xlsx" Then
        Dim My_ExcelCon As New Quatero.Basis.ExcelCon
        Try
          Dim Exceltabelle As Microsoft.Office.Interop.Excel.Worksheet
          Dim PageNumber As Integer = 1

          My_ExcelCon.OpenWorkbook(Filename)
          Exceltabelle = My_ExcelCon.ExcelApp.Worksheets(PageNumber)
          ' A workbook counts as Doozer Excel only when cell B1 of the first worksheet holds the
          ' file name without extension, e.g. "A-1234" for "A-1234.xlsx".
          If Exceltabelle.Cells(1, 2).Text = Path.GetFileNameWithoutExtension(Filename) Then
            dsResult = TypSchnittstellendateiArt.DoozerExcel
          End If
          Exceltabelle = Nothing
        Catch EX As Exception
        Finally
          ' The workbooks are closed and Excel is quit on success and on error. Any Excel error
          ' leaves the result unbekannt.
          My_ExcelCon.ExcelApp.Workbooks.Close()
          My_ExcelCon.ExcelApp.Quit()
          My_ExcelCon = Nothing
        End Try
      ElseIf Path.GetExtension(Filename) = ".xml" Then
        Using fsDatei = New FileStream(Filename, FileMode.Open)
          ptstream = New StreamReader(fsDatei)
          htstream = ptstream.ReadToEnd()
          ' The closing GENERATORINFO tag must come after the opening one. "Mobile Offer"
          ' anywhere in the text then selects MobileOffer, otherwise OpenProjectDocument. XML
          ' without that element goes to GetXMLDocumentType, which loads the file a second time.
          If InStr(htstream, "<GENERATORINFO>", CompareMethod.Text) > 0 AndAlso
              InStr(htstream, "</GENERATORINFO>", CompareMethod.Text) > InStr(htstream, "<GENERATORINFO>", CompareMethod.Text) Then
            If InStr(htstream, "Mobile Offer", CompareMethod.Text) > 0 Then
              dsResult = TypSchnittstellendateiArt.MobileOffer
            Else
              dsResult = TypSchnittstellendateiArt.OpenProjectDocument
            End If
          Else
            Return GetXMLDocumentType(Filename)
          End If
        End Using
      ElseIf Path.GetExtension(Filename) = ".telbenia" Then
        Using fsDatei = New FileStream(Filename, FileMode.Open)
          ptstream = New StreamReader(fsDatei)
          htstream = ptstream.ReadToEnd()
          If InStr(htstream, "<quateroPJExport>", CompareMethod.Text) > 0 Then
            dsResult = TypSchnittstellendateiArt.QuateroProjektauftrag
          End If
        End Using
      ElseIf Path.GetExtension(Filename) = ".csv" Then
        Using fsDatei = New FileStream(Filename, FileMode.Open)
          ptstream = New StreamReader(fsDatei)
          htstream = ptstream.ReadLine()
          ' An empty first line, or an empty file (ReadLine gives Nothing, which equals ""
          ' here), leaves the result unbekannt.
          If htstream <> "" Then
            Dim s As String() = htstream.Split(";")
            Dim blnIsDoozerCSV As Boolean = False
            If s.Length >= 2 Then
              ' The first field must be Auftragsnummer, with or without double quotes.
              If s(0) = """Auftragsnummer""" OrElse s(0) = "Auftragsnummer" Then
                ' At least three characters are needed so that stripping one character at each
                ' end leaves something. For Auftragsnummer;"4711" the value 4711 must appear in
                ' the file name, e.g. "Auftrag_4711.csv". The unstripped field is tested too, so
                ' unquoted values also match.
                If s(1).Length >= 3 Then
                  blnIsDoozerCSV = InStr(Filename, Mid(s(1), 2, s(1).Length - 2), CompareMethod.Text) > 0 OrElse
                        InStr(Filename, s(1), CompareMethod.Text) > 0
                End If
              End If
            End If

            If blnIsDoozerCSV Then
              dsResult = TypSchnittstellendateiArt.DoozerCSV
            End If
          End If
        End Using

      Else
        ftstream = New FileStream(Filename, FileMode.Open)
        ptstream = New StreamReader(ftstream)
        htstream = ptstream.ReadLine

        ' An empty file makes Length throw, which the outer Catch turns into unbekannt. KOP or
        ' RGD at the start selects UGL. A line starting with V selects UGS when it is exactly
        ' 103 characters long or the extension is .ugs.
        If htstream.Length > 0 Then
          'UGL Datei bzw. UGL Erweitert
          If (Left(htstream, 3) = "KOP" OrElse Left(htstream, 3) = "RGD") Then
            If Left(Filename, 1) = "M" Then
              dsResult = TypSchnittstellendateiArt.UGLErweitert
            Else
              dsResult = TypSchnittstellendateiArt.UGL
            End If
            'UGS Datei
          ElseIf (htstream.Length = 103 OrElse Path.GetExtension(Filename) = ".ugs") AndAlso Left(htstream, 1) = "V" Then
            dsResult = TypSchnittstellendateiArt.UGS
          End If

          ' If nothing matched, the first line is read again as UTF-16 (Encoding.Unicode) and
          ' the same tests are repeated. Closing the reader first also closes the first
          ' FileStream.
          If dsResult = TypSchnittstellendateiArt.unbekannt Then
            ptstream.Close()
            ftstream = New FileStream(Filename, FileMode.Open)
            ptstream = New StreamReader(ftstream, System.Text.Encoding.Unicode)
            htstream = ptstream.ReadLine

            'UGL Datei bzw. UGL Erweitert
            If (Left(htstream, 3) = "KOP" OrElse Left(htstream, 3) = "RGD") Then
              If Left(Filename, 1) = "M" Then
                dsResult = TypSchnittstellendateiArt.UGLErweitert
              Else
                dsResult = TypSchnittstellendateiArt.UGL
              End If
              'UGS Datei
            ElseIf (htstream.Length = 103 OrElse Path.GetExtension(Filename) = ".ugs") AndAlso Left(htstream, 1) = "V" Then
              dsResult = TypSchnittstellendateiArt.UGS
            End If
          End If
        End If
        ' Readerobjekt schliessen
        ptstream.Close()
      End If
      ' Every exception inside the checks ends in unbekannt, so callers never see an exception
      ' from type detection.
      Return dsResult
    Catch e As Exception
    End Try
    Return TypSchnittstellendateiArt.unbekannt
  End Function

  ''' <summary>Liefert die Bezeichnung des Dateityps
  ''' </summary>
  ''' <param name="Filename">Dateiname für den die Typbezeichnung ermittelt wwerden soll</param>
  ''' <returns>String mit Bezeichnung</returns>
  Public Shared Function GetDateitypBezeichnung(ByVal Filename As String) As String
    Select Case GetDateityp(Filename)
      Case TypSchnittstellendateiArt.DoozerExcel, TypSchnittstellendateiArt.DoozerCSV
        Return "Doozer Auftrag"
      Case TypSchnittstellendateiArt.MobileOffer
        Return "Mobile Offer Auftragsdaten"
      Case TypSchnittstellendateiArt.OpenProjectDocument
        Return "Open Project Daten"
      Case TypSchnittstellendateiArt.UGL
        Return "UGL Datei"
      Case TypSchnittstellendateiArt.UGLErweitert
        Return "erweiterte UGL Datei"
      Case TypSchnittstellendateiArt.UGS
        Return "UGS Datei"
      Case TypSchnittstellendateiArt.QuateroProjektauftrag
        Return "quatero Projektauftrag XML"
      Case TypSchnittstellendateiArt.QuateroProjektauftrag_MDB
        Return "quatero Projektauftrag MDB"
      Case TypSchnittstellendateiArt.QuateroRegieauftrag
        Return "quatero Regieauftrag XML"
      Case TypSchnittstellendateiArt.QuateroRegieauftrag_MDB
        Return "quatero Regieauftrag MDB"
      Case Else : Return cUnbekannterDateityp
    End Select
  End Function
  Private Const cUnbekannterDateityp As String = "unbekannter Dateityp"

  ''' <summary>Liefert den Fragetext, ob die Datei verarbeitet werden soll
  ''' </summary>
  ''' <param name="Filename">Dateiname für den der Fragetext ermittelt werden soll</param>
  ''' <returns>Fragetext oder Leerstring bei unbekanntem Dateityp</returns>
  Public Shared Function GetDateitypVerarbeitungsfragetext(ByVal Filename As String) As String
    ' Each call runs the full type detection, which opens Excel for .xlsx files.
    Dim strBezeichnung As String = GetDateitypBezeichnung(Filename)

    If strBezeichnung = cUnbekannterDateityp Then
      Return ""
    Else
      ' Only the first letter is raised: "erweiterte UGL Datei" gives "Erweiterte UGL Datei
      ' verarbeiten?".
      Return strBezeichnung.Substring(0, 1).ToUpper() & Mid(strBezeichnung, 2, strBezeichnung.Length - 1) & " verarbeiten?"
    End If
  End Function

  ''' <summary>Bestimmen, ob mehrfache Einfügung als Datenzeile erlaubt ist oder nicht
  ''' </summary>
  Public Property MehrfachEinfuegenErlaubt As Boolean
    Get
      Return blnMehrfachEinfuegenErlaubt
    End Get
    Set(ByVal value As Boolean)
      blnMehrfachEinfuegenErlaubt = value
      PropertyChanged("MehrfachEinfeugenErlaubt")
    End Set
  End Property
  Private blnMehrfachEinfuegenErlaubt As Boolean

  ''' <summary>Array mit Kopfzeilen
  ''' </summary>
  Public Property Kopfzeilen As clsBasePositionCollection
    Get
      Return objKopfzeilen
    End Get
    Set(ByVal value As clsBasePositionCollection)
      objKopfzeilen = value
      PropertyChanged("Kopfzeilen")
    End Set
  End Property
  Protected objKopfzeilen As clsBasePositionCollection

  ''' <summary>Array mit Datenzeilen
  ''' </summary>
  Public Property Datenzeilen As clsBasePositionCollection
    Get
      Return objDatenzeilen
    End Get
    Set(ByVal value As clsBasePositionCollection)
      objDatenzeilen = value
      PropertyChanged("Datenzeilen")
    End Set
  End Property
  Protected objDatenzeilen As clsBasePositionCollection

  ''' <summary>Array mit Fußzeilen
  ''' </summary>
  Public Property Fusszeilen As clsBasePositionCollection
    Get
      Return objFusszeilen
    End Get
    Set(ByVal value As clsBasePositionCollection)
      objFusszeilen = value
      PropertyChanged("Fusszeilen")
    End Set
  End Property
  Protected objFusszeilen As clsBasePositionCollection

#Region " Beschreibungssatz "

  Public Overridable Property UseEncoding As System.Text.Encoding
    Get
      Return objUseEncoding
    End Get
    Set(ByVal value As System.Text.Encoding)
      objUseEncoding = value
      PropertyChanged("UseEncoding")
    End Set
  End Property

  ''' <summary>
  ''' Code page 1250 applies until a caller or derived class sets another encoding.
  ''' </summary>
  Dim objUseEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(1250)

#End Region

#End Region

#Region " Methoden "
  ''' <summary>Ausgabeverzeichnis prüfen und ggf. erstellen (bei AutoCreateDir=True)
  ''' </summary>
  Public Shared Function CheckOutputDirectory(FileName As String, AutoCreateDir As Boolean) As Boolean
    Dim strOutputFilepath As String

    ' The directory is what remains after removing the file name: "C:\Export\auftrag.ugl" gives
    ' "C:\Export\".
    strOutputFilepath = Path.GetFileName(FileName)
    strOutputFilepath = FileName.Replace(strOutputFilepath, "")

    Try
      If Not System.IO.Directory.Exists(strOutputFilepath) Then
        If AutoCreateDir Then
          Try
            System.IO.Directory.CreateDirectory(strOutputFilepath)
          Catch ex As Exception
            ' A creation error is only shown to the user. The existence check below then decides
            ' the result.
            MsgBox("Fehler beim Erstellen des Ausgabeverzeichnisses: " & ex.Message)
          End Try
        End If
      End If
      Return System.IO.Directory.Exists(strOutputFilepath)
    Catch ex As Exception
      MsgBox("Fehler bei Prüfung des Ausgabeverzeichnisses: " & ex.Message)
    End Try
    Return False
  End Function

  Public Overridable ReadOnly Property RowCountTotal As Integer
    Get
      Dim intRet As Integer

      ' A collection that is not set counts as zero rows.
      If Kopfzeilen IsNot Nothing Then
        intRet = Kopfzeilen.Count
      End If
      If Datenzeilen IsNot Nothing Then
        intRet += Datenzeilen.Count
      End If
      If Fusszeilen IsNot Nothing Then
        intRet += Fusszeilen.Count
      End If

      Return intRet
    End Get
  End Property

  ''' <summary>Dem Dateiexporter mitteilen, daß der übergebene Satz exportiert wurde.
  ''' </summary>
  ''' <param name="E">Satz, der exportiert wurde</param>
  Public Overridable Sub DatensatzExportiert(E As clsBaseImportExportSatz)

  End Sub

  ''' <summary>Datenzeile für Auftragsposition anfügen
  ''' </summary>
  ''' <param name="P">Auftragsposition</param>
  Public Overridable Sub AddDatenzeile(P As clsBaseProjektRegiePosition)
    Dim i As clsBaseImportExportSatz
    Dim aryI() As clsBaseImportExportSatz

    ' When multiple insertion is not allowed, a position already linked to a data row through
    ' AuftragPosition is skipped, as decided by Equals. objDatenzeilen must be set before this
    ' call.
    If Not MehrfachEinfuegenErlaubt Then
      For Each i In Me.objDatenzeilen.Items
        If i.AuftragPosition IsNot Nothing AndAlso
            i.AuftragPosition.Equals(P) Then Return
      Next
    End If

    ' One position can produce several rows. They are appended in the order CreateNewElements
    ' returns them.
    aryI = CreateNewElements(P)
    For Each i In aryI
      Me.objDatenzeilen.Add(i)
    Next

  End Sub

  Public MustOverride Function CreateNewInstance() As clsBaseFileImportExport


  Public MustOverride Function CreateNewElements(P As clsBaseProjektRegiePosition) As clsBaseImportExportSatz()

#End Region

#Region " Methoden "
  Public MustOverride Function ReadFile(ByVal FileName As String) As Boolean
  Public MustOverride Function WriteFile(ByVal FileName As String) As Boolean

#End Region

#Region " Infrastruktur "
  ''' <summary>Properties aktualisieren
  ''' </summary>
  ''' <param name="Name">Name der Property, die geändert wurde</param>
  Public Overridable Sub PropertyChanged(ByVal Name As String)

  End Sub
#End Region


End Class
