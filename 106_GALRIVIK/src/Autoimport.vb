' Runs a tray-based form that polls on a timer for new article data, either as a file whose last
' write time has advanced or as text on the clipboard. It parses that data in one of several
' configured formats into clsBaseArtikel objects and keeps them in lstArtikel, which the grid
' grdArtikel mirrors. The user can change quantities, delete positions, and move the batch to the
' order book, note pad or shopping cart; after that the list is cleared and the form goes back to
' the tray. Selecting a row stores it in myArtikel and starts one background thread per supplier
' lookup. Each thread hands its result back through Invoke to a setter that fills the stock text
' boxes and sets a done flag; once all four flags are set, the grid is re-enabled and the discount
' markers are recomputed.
Imports GALRIVIK.ArtikelHandler
Imports System.IO
Imports System.Threading
Imports System.ComponentModel
''' <summary>
''' Stellt das UI des Automatischen Imports zur Verfügung
''' </summary>
Public Class AutoImport
#Region "/* Private Properties */"
  ''' <summary>
  ''' Helper used across the form for reading files, showing message dialogs and bringing windows to
  ''' the front.
  ''' </summary>
  Private objUtil As New clsUtils
  ''' <summary>
  ''' Authoritative list of imported positions. reloadGrid rebuilds the grid from it, and all save
  ''' and order actions read from it, so it must be changed before the grid is refreshed.
  ''' </summary>
  Private lstArtikel As New List(Of clsBaseArtikel)
  Private objStrings As New clsString
  ''' <summary>
  ''' Used by the note pad and cart handlers to save the temporary article store after positions are
  ''' transferred.
  ''' </summary>
  Private objxml As New clsXML
  ''' <summary>
  ''' Supplies the order-data dialog (BestelldatenFuerAlleUebernehmen) and the order-book transfer
  ''' (BestellenGALRIVIK).
  ''' </summary>
  Private objexport As New clsExport
  ''' <summary>
  ''' Set once uniform order data has been applied to all positions, which suppresses the order-data
  ''' prompt in the save handlers. Each new non-empty import and deleteAllPositions reset it.
  ''' </summary>
  Private BestelldatenEingetragen As Boolean = False
  ''' <summary>
  ''' Last write time of the import file already processed. New Date starts at DateTime.MinValue, so
  ''' the first existing file always counts as new.
  ''' </summary>
  Private datLastFile As New Date
#Region "/* Properties für die Datenbeschaffung */"
  ''' <summary>
  ''' Position currently selected in the grid. The lookup threads read it, and getKOEDaten writes
  ''' prices back into it.
  ''' </summary>
  Dim myArtikel As clsBaseArtikel
  Dim blnInstantCheck As Boolean
  Dim lstArtikelResults As List(Of clsBaseArtikel)
#Region "/* Properties für die KOELN-Daten */"
  ''' <summary>
  ''' Result of the KOE lookup, read by setKOEDaten and highlightRabatt. Each lookup group below
  ''' pairs such an object with a done flag that only its setter sets to True, on the UI thread.
  ''' </summary>
  Dim objKOEArtikel As clsBaseArtikel
  Dim blnKOEAbgerufen As Boolean = False
#End Region
#Region "/* Properties für die KNV-Daten */"
  Dim objKNVArtikel As clsBaseArtikel
  Dim blnKNVAbgerufen As Boolean = False
  ''' <summary>
  ''' Availability response from StartQuickOla; setKNVDaten evaluates only its first record.
  ''' </summary>
  Dim objKNVOLA As KNVWebserviceV2.OLAResponseType
#End Region
#Region "/* Properties für die Umbreitdaten */"
  Dim objUmbreitArtikel As clsBaseArtikel
  Dim blnUmbreitAbgerufen As Boolean = False
  ''' <summary>
  ''' Availability text from the Umbreit quick query, shown as it is in txt_Umbreit_Menge. It keeps
  ''' its previous value when the selected position has neither EAN nor ISBN.
  ''' </summary>
  Dim strUmbreitMenge As String = ""
#End Region
#Region "/* Properties für die Libridaten*/"
  Dim objBratavanArtikel As clsBaseArtikel
  Dim blnBratavanAbgerufen As Boolean = False
#End Region
#End Region
#End Region

#Region "/* Public Interface*/"
  '''''' <summary>
  '''''' Der Import wird im Codebehind gestartet
  '''''' </summary>
  Public Sub show()
    ' Shadows Form.Show and forwards to it unchanged.
    MyBase.Show()
  End Sub
  '''''' <summary>
  '''''' Schließt die Form und auch alle Referenzen
  '''''' </summary>
  Public Sub close()
    ' Any exception raised while closing is swallowed, so callers such as the tray menu never see
    ' a failure.
    Try
      MyBase.Close()
    Catch
    End Try
  End Sub
#End Region

#Region "/* Private Subs */"
#Region "/* Event-Handler */"

  Private Sub AutoImport_Load(sender As Object, e As System.EventArgs) Handles Me.Load
    ' ImportIntervall is in seconds and Timer.Interval is in milliseconds, so a setting of 30
    ' gives 30000.
    timer_Import.Interval = Grunddaten.Import.ImportIntervall * 1000
    timer_Import.Start()
    ' The order-book and order-data buttons appear only when both order settings are on, the same
    ' condition cmd_WarenkorbSpeichern_Click checks before asking for order data.
    cmd_BestellbuchSpeichern.Visible = Grunddaten.SettingsOrder.ActivateOrders And Grunddaten.SettingsOrder.UseGalrivikBestellprogramm
    cmd_setBestelldaten.Visible = Grunddaten.SettingsOrder.ActivateOrders And Grunddaten.SettingsOrder.UseGalrivikBestellprogramm
    BestelldatenEingetragen = False
    LogDB.LogEintrag(LOGMODUL.IMPORT, "Autoimport wurde gestartet. Intervall:" & timer_Import.Interval.ToString)
    ' The form starts in the tray and is brought up only once an import yields positions.
    setVisibility(False)
  End Sub
  '''''' <summary>
  '''''' Wird bei jedem Intervall des Timers aufgerufen und führt den Import durch, wenn eine neue Datei verfügbar ist.
  '''''' </summary>
  Private Sub timer_Import_Tick(sender As System.Object, e As System.EventArgs) Handles timer_Import.Tick
    ' The timer is stopped for the duration of an import so later ticks cannot start a second one
    ' while parsers or their message boxes are still running. It is restarted at the end whatever
    ' the outcome.
    If checkImportAvailable() Then
      timer_Import.Stop()
      Dim lstArtikelimport As List(Of clsBaseArtikel) = doImport()
      ' A null result is treated as an empty batch so the loop and count check below need no
      ' separate test.
      If lstArtikelimport Is Nothing Then
        lstArtikelimport = New List(Of clsBaseArtikel)
      End If
      For i = 0 To lstArtikelimport.Count - 1
        ' Each parsed article is cloned before it enters lstArtikel; addArtikel then sets its
        ' supplier and adds its grid row.
        addArtikel(lstArtikelimport(i).Clone)
      Next
      ' The form is shown only for non-empty batches. New positions also clear
      ' BestelldatenEingetragen so the next save asks for order data again, even when older
      ' positions are still listed.
      If lstArtikelimport.Count > 0 Then
        Me.WindowState = FormWindowState.Minimized
        setVisibility(True)
        BestelldatenEingetragen = False
      End If
    End If
    timer_Import.Start()
  End Sub
  '''''' <summary>
  '''''' Fügt einen Artikel aus dem Import in die Liste ein und stellt die Bestelloptionen ein.
  '''''' </summary>
  Private Sub addArtikel(ByVal artikel As clsBaseArtikel)
    ' The supplier is decided before the article is stored, so the list and any later order see
    ' the adjusted BestellenBei.
    checkBestellenBei(artikel)
    lstArtikel.Add(artikel)
    addArticleToGrid(artikel)
  End Sub
  '''''' <summary>
  '''''' Legt den Standard-Lieferanten für neue Positionen anhand der aktiven Bestellzugänge fest
  '''''' </summary>
  Private Sub checkBestellenBei(ByRef artikel As clsBaseArtikel)
    ' The parsers preset KNV. That preset is replaced only when KNV FTP sending is off, and then
    ' by the first active access in the order Könemann, IBU, Umbreit, Bratavan. If none is active,
    ' KNV stays. Only Könemann and Bratavan have a separate publisher-order variant.
    If Grunddaten.KNVZugang.FTPSendenAktiv = False Then
      If Grunddaten.KOEZugang.FTPSendenAktiv Then
        If artikel.Verlagsbestellung Then
          artikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
        Else
          artikel.BestellenBei = BestellenBeiBarsortiment.Könemann
        End If
      ElseIf Grunddaten.IBUZugang.FTPSendenAktiv = True Then
        artikel.BestellenBei = BestellenBeiBarsortiment.IBU
      ElseIf Grunddaten.UmbreitZugang.FTPSendenAktiv = True Then
        artikel.BestellenBei = BestellenBeiBarsortiment.Umbreit
      ElseIf Grunddaten.BratavanZugang.FTPSendenAktiv = True Then
        If artikel.Verlagsbestellung Then
          artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
        Else
          artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan
        End If
      End If
    End If
  End Sub
  '''''' <summary>
  ''''''Fügt einen Artikel in das Grid ein.
  '''''' </summary>
  Public Sub addArticleToGrid(ByVal artikel As clsBaseArtikel)
    ' Rows carry LfdNr, quantity, first author, title, identifier, publisher and first gross
    ' price. The identifier is the EAN if set, otherwise the ISBN, otherwise 'n.v.'. Any exception
    ' while building a row is swallowed, so that article stays in lstArtikel without a visible
    ' row.
    Try
      If artikel.EAN <> "" Then
        With Me.grdArtikel
          .Rows.Add(New Object() {artikel.LfdNrIntern, _
                                  artikel.MengeBestellen, _
                                  objStrings.nz(artikel.Autoren(0).Name, ""), _
                                  artikel.Titel, _
                                  objStrings.nz(artikel.EAN, ""), _
                                  artikel.Verlag, _
                                  artikel.Preise(0).VKBrutto})
        End With
      ElseIf artikel.ISBN <> "" Then
        With Me.grdArtikel
          .Rows.Add(New Object() {artikel.LfdNrIntern, _
                                  artikel.MengeBestellen, _
                                  objStrings.nz(artikel.Autoren(0).Name, ""), _
                                  artikel.Titel, _
                                  objStrings.nz(artikel.ISBN, ""), _
                                  artikel.Verlag, _
                                  artikel.Preise(0).VKBrutto})
        End With
      Else
        With Me.grdArtikel
          .Rows.Add(New Object() {artikel.LfdNrIntern, _
                                  artikel.MengeBestellen, _
                                  objStrings.nz(artikel.Autoren(0).Name, ""), _
                                  artikel.Titel, _
                                  "n.v.", _
                                  artikel.Verlag, _
                                  artikel.Preise(0).VKBrutto})
        End With
      End If
    Catch ex As Exception
    End Try
  End Sub
#End Region
#Region "/************************************************************************************************/"
#Region "/* Import*/"
  '''''' <summary>
  ''''''Prüft, ob eine neue Importdatei verfügbar ist (FileBased) oder Daten im Clipboard liegen (Clipboard-Based)
  '''''' </summary>
  Private Function checkImportAvailable() As Boolean
    Dim datFileDate As Date
    ' In file mode a file counts as new only when its last write time is later than datLastFile.
    ' For example, after an import at 10:00, an untouched file returns False on every tick until
    ' it is rewritten.
    If Grunddaten.Import.KNV_ImportTyp = ArtikelImportTyp.Filebased Then 'Importsystem über Datei
      If IO.File.Exists(Grunddaten.Import.KNV_PfadImportdatei) Then
        datFileDate = IO.File.GetLastWriteTime(Grunddaten.Import.KNV_PfadImportdatei)
        If datFileDate > datLastFile Then
          LogDB.LogEintrag(LOGMODUL.IMPORT, "Importdatei gefunden: " & Grunddaten.Import.KNV_PfadImportdatei)
          ' The timestamp is recorded here, before parsing, so a file that later yields no records
          ' is not read again until it changes.
          datLastFile = datFileDate
          Return True
        Else
          LogDB.LogEintrag(LOGMODUL.IMPORT, "Importdatei gefunden: Datum zum letzten Import ist gleich." & Grunddaten.Import.KNV_PfadImportdatei)
        End If
      End If
    ElseIf Grunddaten.Import.KNV_ImportTyp = ArtikelImportTyp.Clipboard Then
      ' In clipboard mode any non-empty text counts as available; the parser then decides whether
      ' it holds records.
      Dim strClipboardText As String = Clipboard.GetText
      If strClipboardText IsNot Nothing Then
        If strClipboardText <> "" Then
          Return True
        End If
      End If
    End If
    ' A missing file, an unchanged file or an empty clipboard all end here with False.
    Return False
  End Function
  '''''' <summary>
  ''''''Hier wird die Magie wahr. Es wird entweder eine neue Datei eingelesen oder die Daten aus dem Clipboard extrahiert in eine neue BaseArtikelList eingefügt.
  '''''' </summary>
  Private Function doImport() As List(Of clsBaseArtikel)
    ' The same import-type setting selects both the availability check and the reader, so the two
    ' stay in step. Any other type yields an empty batch.
    If Grunddaten.Import.KNV_ImportTyp = ArtikelImportTyp.Filebased Then '0=Datei
      Return doFileImport_KNV()
    ElseIf Grunddaten.Import.KNV_ImportTyp = ArtikelImportTyp.Clipboard Then '1=Clipboard
      Return doClipboardImport_KNV()
    Else
      Return New List(Of clsBaseArtikel)
    End If
  End Function
  ''' <summary>
  ''' Reads the configured import file and parses it according to KNV_ImportFormat.
  ''' </summary>
  Private Function doFileImport_KNV() As List(Of clsBaseArtikel)
    Dim strImportText As String
    If IO.File.Exists(Grunddaten.Import.KNV_PfadImportdatei) Then
      ' The file is decoded as UTF-7 before parsing.
      strImportText = objUtil.FileToString(Grunddaten.Import.KNV_PfadImportdatei, System.Text.Encoding.UTF7)
      Dim listImport As List(Of clsBaseArtikel) = getImportArtikelKNV(strImportText)
      LogDB.LogEintrag(LOGMODUL.IMPORT, "Importdatei eingelesen: " & listImport.Count.ToString & " Datensätze gefunden")
      ' The file is deleted only when it produced at least one record and deletion is configured.
      ' A failed delete is only logged, and the timestamp check then keeps the unchanged file from
      ' being imported twice.
      If listImport.Count > 0 Then
        If Grunddaten.Import.DeleteFileAfterImport Then 'Datei und daten löschen bzw leeren
          Try
            IO.File.Delete(Grunddaten.Import.KNV_PfadImportdatei)
          Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.IMPORT, "Importdatei konnte nicht gelöscht werden")
          End Try
        End If
      End If
      Return listImport
    Else
      Return New List(Of clsBaseArtikel)
    End If
  End Function
  ''' <summary>
  ''' Reads the clipboard again instead of reusing the text from checkImportAvailable, so it parses
  ''' the clipboard as it stands at import time.
  ''' </summary>
  Private Function doClipboardImport_KNV() As List(Of clsBaseArtikel)
    Dim strClipboardText As String = Clipboard.GetText
    If strClipboardText IsNot Nothing Then
      If strClipboardText <> "" Then
        Dim listImport As List(Of clsBaseArtikel) = getImportArtikelKNV(strClipboardText)
        LogDB.LogEintrag(LOGMODUL.IMPORT, "Zwischenablage eingelesen: " & listImport.Count.ToString & " Datensätze gefunden")
        ' The clipboard is cleared only after a parse that found records. Text that yields nothing
        ' stays there, so checkImportAvailable keeps returning True and the text is parsed again
        ' on every tick.
        If listImport.Count > 0 Then
          Try
            Clipboard.Clear()
          Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.IMPORT, "Zwischenablage konnte nicht geleert werden")
          End Try
        End If
        Return listImport
      End If
    End If
    Return New List(Of clsBaseArtikel)
  End Function
  ''' <summary>
  ''' Chooses the parser for the configured format; all paths return a list, never Nothing.
  ''' </summary>
  Private Function getImportArtikelKNV(ByVal strImportText As String) As List(Of clsBaseArtikel)
    ' Null and empty text short-circuit to an empty list. Otherwise KNV_ImportFormat selects the
    ' parser, and an unknown format also yields an empty list.
    If strImportText IsNot Nothing Then
      If strImportText <> "" Then
        If Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.BWA Then
          Return doImportKNV_BWA(strImportText)
        ElseIf Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.CSV Then
          Return doImportKNV_CSV(strImportText)
        ElseIf Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.KNV Then
          Return doImportKNV_KNV(strImportText)
        ElseIf Grunddaten.Import.KNV_ImportFormat = ArtikelImportFormat.XML Then
          Return doImportXML(strImportText)
        Else
          Return New List(Of clsBaseArtikel)
        End If
      Else
        Return New List(Of clsBaseArtikel)
      End If
    Else
      Return New List(Of clsBaseArtikel)
    End If
  End Function
  ''' <summary>
  ''' Parses records that each start with 'NEUK*' and consist of '*'-separated fields. The first two
  ''' characters of a field name it and the trimmed remainder is its value, so '08Mein Titel' sets
  ''' Titel to 'Mein Titel'.
  ''' </summary>
  Private Function doImportKNV_KNV(ByVal strImportText) As List(Of clsBaseArtikel)
    ' These three values are declared once for the whole text. A record without field 33, A6 or $2
    ' therefore takes over the value left by the previous record.
    Dim intTypMWST As TypMWSTArt
    Dim dblPreis As Double
    Dim blnGebOptRabat As Boolean
    Dim lstArtikel As New List(Of clsBaseArtikel)
    ' Text that does not start with the marker yields an empty list. Splitting on the marker
    ' leaves an empty first element, which the check below skips.
    If Mid(strImportText, 1, 5) = "NEUK*" Then
      Dim strSplit1() As String = Split(strImportText, "NEUK*")
      For i = 0 To strSplit1.Count - 1
        If strSplit1(i) <> "" Then
          Dim strSplit2() As String = Split(strSplit1(i), "*")
          Dim curArtikel As New clsBaseArtikel
          Dim blnKinderArtikel As Boolean = False
          ' Each record draws a new internal running number, which later links grid rows and
          ' quantity edits back to the article.
          curArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern()
          For z = 0 To strSplit2.Count - 1
            Try
              ' Mid with a start beyond the end returns an empty string, so a short field gives an
              ' empty group or value instead of throwing.
              Dim curFeldGruppe As String = Mid(strSplit2(z), 1, 2)
              Dim curFeldInhalt As String = Trim(Mid(strSplit2(z), 3, 5000))
              Select Case curFeldGruppe
                Case "00" 'Kennzeichen Neuaufnahme
                Case "01" 'Titelnummer interner Verlag
                Case "02" 'Mengeneinheit
                Case "03"
                  Select Case curFeldInhalt
                    Case "K"
                      blnKinderArtikel = True
                      ' Exit For leaves only the field loop; blnKinderArtikel then keeps the
                      ' record out of the result.
                      Exit For 'Kinderartikel werden nicht importiert
                  End Select
                Case "05"
                  curArtikel.Band = curFeldInhalt
                Case "06"
                  curArtikel.Autoren.Add(curFeldInhalt)
                Case "07"
                Case "08"
                  curArtikel.Titel = curFeldInhalt
                Case "09"
                Case "10"
                  curArtikel.Untertitel = curFeldInhalt
                Case "11"
                Case "12"
                Case "13"
                Case "14"
                Case "19"
                Case "95"
                  ' A 10-character value is taken as ISBN and a 13-character value as EAN. Only
                  ' the first of each is kept, and values of other lengths are ignored.
                  If curFeldInhalt.Length = 10 Then
                    If curArtikel.ISBN = "" Then
                      curArtikel.ISBN = curFeldInhalt
                    End If
                  ElseIf curFeldInhalt.Length = 13 Then
                    If curArtikel.EAN = "" Then
                      curArtikel.EAN = curFeldInhalt
                    End If
                  End If
                Case "16"
                Case "17"
                  curArtikel.Verlag = curFeldInhalt
                Case "18"
                ' Select Case uses the first matching Case, so '19' is already caught by the empty
                ' Case above and only 'B2' reaches this assignment.
                Case "19", "B2" 'B2 UMBREIT Nummer
                  curArtikel.KNVNummer = curFeldInhalt
                Case "20"
                  curArtikel.Einband = curFeldInhalt
                Case "26"
                  curArtikel.Meldenummer = curFeldInhalt
                Case "27"
                  curArtikel.Gewicht = curFeldInhalt
                Case "28"
                Case "29"
                Case "30"
                Case "31"
                Case "32"
                Case "33"
                  ' Tax codes map '0' to none, '1' to half and '2' to full; anything else is
                  ' NichtDefiniert.
                  Select Case curFeldInhalt
                    Case "0"
                      intTypMWST = TypMWSTArt.Ohne
                    Case "1"
                      intTypMWST = TypMWSTArt.Halb
                    Case "2"
                      intTypMWST = TypMWSTArt.Voll
                    Case Else
                      intTypMWST = TypMWSTArt.NichtDefiniert
                  End Select
                Case "53"
                  If curArtikel.Schlagwort Is Nothing Then
                    curArtikel.Schlagwort = New clsBaseCollection
                  End If
                  curArtikel.Schlagwort.Add(curFeldInhalt)
                Case "61"
                  curArtikel.Klappentext = curFeldInhalt
                Case "66"
                  curArtikel.ErscheinungsJahr = curFeldInhalt
                Case "70"
                Case "98"
                  curArtikel.Warengruppe = curFeldInhalt
                Case "A6"
                  Try
                    ' The dot is turned into a comma before CDbl, which parses with the current
                    ' culture, so under a comma-decimal culture '12.99' becomes 12.99. Unparseable
                    ' text gives a price of 0.
                    dblPreis = CDbl(curFeldInhalt.Replace(".", ","))
                  Catch ex As Exception
                    dblPreis = 0
                  End Try
                Case "A7"
                Case "$1"
                  curArtikel.KOENummer = curFeldInhalt
                Case "$2"
                  ' Val reads leading digits, so any positive number such as '1' sets the flag,
                  ' while '0' leaves it False.
                  blnGebOptRabat = Val(curFeldInhalt) > 0
                Case "$4"
                  curArtikel.BratavanNummer = curFeldInhalt
                Case "$5"
                  curArtikel.UmbreitNummer = curFeldInhalt
              End Select
            Catch ex As Exception
              ' An error in a single field is shown in a message box, and parsing continues with
              ' the next field of the same record.
              MsgBox(ex.Message)
            End Try
          Next
          If blnKinderArtikel = False Then
            ' Each kept record gets exactly one price, a quantity of 1 and KNV as its preset
            ' supplier, which checkBestellenBei may later replace.
            curArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(dblPreis, "€", intTypMWST, blnGebOptRabat))
            curArtikel.MengeBestellen = 1
            curArtikel.BestellenBei = BestellenBeiBarsortiment.KNV
            lstArtikel.Add(curArtikel.Clone)
            LogDB.LogEintrag(LOGMODUL.IMPORT, "Artikel importiert (KNV-Format) - ISBN " & curArtikel.ISBN & " / EAN " & curArtikel.EAN)
          End If
        End If
      Next
    End If
    Return lstArtikel
  End Function
  ''' <summary>
  ''' Parses one article per line from a quoted, delimiter-separated export, picking values by fixed
  ''' field index.
  ''' </summary>
  Private Function doImportKNV_CSV(ByVal strImportText As String) As List(Of clsBaseArtikel)
    Dim lstArtikel As New List(Of clsBaseArtikel)
    Dim sbImportText As New System.Text.StringBuilder(strImportText)
    ' Line endings are normalised to LF so CRLF and LF files split the same way.
    sbImportText = sbImportText.Replace(vbCrLf, vbLf)
    Dim strZeilen() As String = Split(sbImportText.ToString, vbLf)
    'Einlesen der CSV-Datei in die Import-Liste
    For z = 0 To strZeilen.Count - 1
      If Trim(strZeilen(z)) <> "" Then
        ' Empty fields are filled with a quoted empty string so that every field is quoted. The
        ' loop repeats because one Replace pass skips overlapping pairs: with ';' as delimiter,
        ' a;;;b becomes a;"";;b after one pass and a;"";"";b after the second.
        Do While strZeilen(z).Contains(Grunddaten.Import.KNV_CSVDelimiter & Grunddaten.Import.KNV_CSVDelimiter)
          strZeilen(z) = strZeilen(z).Replace(Grunddaten.Import.KNV_CSVDelimiter & Grunddaten.Import.KNV_CSVDelimiter, Grunddaten.Import.KNV_CSVDelimiter & """""" & Grunddaten.Import.KNV_CSVDelimiter)
        Loop
        ' Splitting on quote-delimiter-quote leaves the first and last values with one outer
        ' quote, which the later Replace calls strip. For example, "x";"";"y" splits into "x, an
        ' empty value and y".
        Dim strSplit() As String = Split(strZeilen(z), """" & Grunddaten.Import.KNV_CSVDelimiter & """")
        ' Lines with 100 fields or fewer are skipped, and a value of 'K' in field 3 marks an
        ' article that is not imported.
        If strSplit.Length > 100 Then
          If objStrings.nz(strSplit(3).Replace("""", ""), "") <> "K" Then
            Dim dblPreis As Double = 0
            Dim intMWSTTyp As TypMWSTArt = TypMWSTArt.NichtDefiniert
            Dim blnGebOptRabat As Boolean = False
            Dim strWaehrung As String = "€"
            Dim curArtikel As New clsBaseArtikel
            curArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern()
            Dim curNummerTyp As ArtikelNrTyp = ArtikelNrTyp.Undefiniert
            Dim strNummer As String = ""
            ' All field reads share one Try. An index beyond the line's field count, such as the
            ' EAN at 144 or the date at 155, shows a message and skips the remaining reads, but
            ' the article is still added with what was read so far.
            Try
              curArtikel.Band = objStrings.nz(strSplit(5).Replace("""", ""), "")
              ' Fields 66 to 75 hold up to ten authors; empty ones are skipped.
              For i = 66 To 75
                If strSplit(i) <> "" Then
                  curArtikel.Autoren.Add(objStrings.nz(strSplit(i).Replace("""", ""), ""))
                End If
              Next
              curArtikel.Titel = objStrings.nz(strSplit(10).Replace("""", ""), "")
              ' Field 7 is the fallback title when field 10 is empty.
              If curArtikel.Titel = "" Then
                curArtikel.Titel = objStrings.nz(strSplit(7).Replace("""", ""), "")
              End If
              curArtikel.Untertitel = objStrings.nz(strSplit(14).Replace("""", ""), "")
              curArtikel.ISBN = objStrings.nz(strSplit(19).Replace("""", ""), "")
              curArtikel.EAN = objStrings.nz(strSplit(144).Replace("""", ""), "") 'EAN Nummer
              curArtikel.Verlag = objStrings.nz(strSplit(22).Replace("""", ""), "")
              curArtikel.KNVNummer = objStrings.nz(strSplit(28).Replace("""", ""), "")
              curArtikel.Einband = objStrings.nz(strSplit(30).Replace("""", ""), "")
              ' The price text is converted implicitly to Double with the current culture after
              ' its dot becomes a comma; a null value falls back to '0'.
              dblPreis = objStrings.nz(strSplit(31).Replace("""", "").Replace(".", ","), "0")
              curArtikel.Klappentext = objStrings.nz(strSplit(33).Replace("""", ""), "")
              curArtikel.Meldenummer = objStrings.nz(strSplit(34).Replace("""", ""), "")
              curArtikel.Gewicht = objStrings.nz(strSplit(35).Replace("""", ""), "")
              curArtikel.Reihe = objStrings.nz(strSplit(38).Replace("""", ""), "")
              Select Case objStrings.nz(strSplit(44).Replace("""", ""), "")
                '''''''''''''''''''''''''''''
                'KNV: '0 = Artikel ohne MwSt
                '      '1 = Artikel mit halber MwSt
                '      '2 = Artikel mit voller MwSt
                'http://www.knv-media.de/neu/csv.htm (2010-10-30)
                '''''''''''''''''''''''''''''
                Case "0"
                  intMWSTTyp = TypMWSTArt.Ohne
                Case "1"
                  intMWSTTyp = TypMWSTArt.Halb
                Case "2"
                  intMWSTTyp = TypMWSTArt.Voll
                Case Else
                  intMWSTTyp = TypMWSTArt.NichtDefiniert
              End Select
              ' The optional-discount flag is True for any value of field 45 other than '1'.
              blnGebOptRabat = strSplit(45).Replace("""", "") <> "1"
              ' Each discount list is taken only when both its tier field (49 to 51) and its rate
              ' field (52 to 54) are non-empty. This keeps Rabatt and RabattStaffel aligned index
              ' by index, which highlightRabatt relies on at index 0.
              If strSplit(49) <> "" And strSplit(52) <> "" Then
                'KNV Rabattliste15
                curArtikel.Rabatt.Add(objStrings.nz(strSplit(52).Replace("""", ""), ""))
                curArtikel.RabattStaffel.Add(objStrings.nz(strSplit(49).Replace("""", ""), ""))
              End If
              If strSplit(50) <> "" And strSplit(53) <> "" Then
                'KNV Rabattliste30
                curArtikel.Rabatt.Add(objStrings.nz(strSplit(53).Replace("""", ""), ""))
                curArtikel.RabattStaffel.Add(objStrings.nz(strSplit(50).Replace("""", ""), ""))
              End If
              If strSplit(51) <> "" And strSplit(54) <> "" Then
                'KNV Rabattliste50
                curArtikel.Rabatt.Add(objStrings.nz(strSplit(54).Replace("""", ""), ""))
                curArtikel.RabattStaffel.Add(objStrings.nz(strSplit(51).Replace("""", ""), ""))
              End If
              ' The keyword loops have their own Try, so failures while reading keywords are
              ' ignored instead of shown.
              Try
                If curArtikel.Stichwort Is Nothing Then
                  curArtikel.Stichwort = New clsBaseCollection
                End If
                ' Fields 76 to 100 become Stichwort entries; fields 101 to 115 below become
                ' Schlagwort entries.
                For i = 76 To 100
                  If strSplit(i) <> "" Then
                    curArtikel.Stichwort.Add(objStrings.nz(strSplit(i).Replace("""", ""), ""))
                  End If
                Next
              Catch ex As Exception
              End Try
              Try
                If curArtikel.Schlagwort Is Nothing Then
                  curArtikel.Schlagwort = New clsBaseCollection
                End If
                For i = 101 To 115
                  If strSplit(i) <> "" Then
                    curArtikel.Schlagwort.Add(objStrings.nz(strSplit(i).Replace("""", ""), ""))
                  End If
                Next
              Catch ex As Exception
              End Try
              curArtikel.Erscheinungsdatum = objStrings.nz(strSplit(155).Replace("""", ""), "")
            Catch ex As Exception
              MsgBox(ex.Message)
            End Try
            ' Price, tax type and discount flag are attached after the Try, so even a partly read
            ' line produces a priced article.
            curArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(dblPreis, strWaehrung, intMWSTTyp, blnGebOptRabat))
            curArtikel.MengeBestellen = 1
            curArtikel.BestellenBei = BestellenBeiBarsortiment.KNV
            lstArtikel.Add(curArtikel.Clone)
            LogDB.LogEintrag(LOGMODUL.IMPORT, "Artikel importiert (CSV-Format) - ISBN " & curArtikel.ISBN & " / EAN " & curArtikel.EAN)
          End If
        End If
      End If
    Next
    Return lstArtikel
  End Function
  ''' <summary>
  ''' Parses records introduced by 'T101' whose '*'-separated fields carry a four-character code
  ''' followed by the trimmed value.
  ''' </summary>
  Private Function doImportKNV_BWA(ByVal strImportText) As List(Of clsBaseArtikel)
    Dim lstArtikel As New List(Of clsBaseArtikel)
    If Mid(strImportText, 1, 4) = "T101" Then
      Dim strSplit1() As String = Split(strImportText, "T101")
      For i = 0 To strSplit1.Count - 1
        If strSplit1(i) <> "" Then
          Dim strSplit2() As String = Split(strSplit1(i), "*")
          Dim dblPreis As Double = 0
          Dim intMWSTTyp As TypMWSTArt = TypMWSTArt.NichtDefiniert
          Dim blnGebOptRabat As Boolean = False
          Dim strWaehrung As String = "€"
          Dim curArtikel As New clsBaseArtikel
          curArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern()
          Dim curNummerTyp As ArtikelNrTyp = ArtikelNrTyp.Undefiniert
          Dim strNummer As String = ""
          For z = 0 To strSplit2.Count - 1
            Try
              Dim curFeldGruppe As String = Mid(strSplit2(z), 1, 4)
              Dim curFeldInhalt As String = Trim(Mid(strSplit2(z), 5, 5000))
              Select Case curFeldGruppe
                ' 1101 only holds the number; the 1102 field that follows decides where it goes,
                ' so the two must appear in that order. For example, '1101…' followed by '1102EN'
                ' stores the held number as EAN unless one is already set, and an unknown type
                ' clears the held number.
                Case "1101" 'ISBN/EAN/KNV/BRATAVAN Nummer
                  strNummer = curFeldInhalt
                Case "1102" 'Typ Alternativnummer
                  Select Case curFeldInhalt
                    Case "IB"
                      If Trim(curArtikel.ISBN) = "" Then
                        curArtikel.ISBN = strNummer
                      End If
                    Case "EN"
                      If Trim(curArtikel.EAN) = "" Then
                        curArtikel.EAN = strNummer
                      End If
                    Case "KN"
                      curArtikel.KNVNummer = strNummer
                    Case "LI"
                      curArtikel.BratavanNummer = strNummer
                    Case Else
                      strNummer = ""
                  End Select
                Case "1105"
                  curArtikel.Autoren.Add(curFeldInhalt)
                Case "1109"
                  curArtikel.Titel = curFeldInhalt
                Case "1111"
                  curArtikel.Untertitel = curFeldInhalt
                Case "1035"
                  curArtikel.Verlag = curFeldInhalt
                Case "1155"
                  curArtikel.Abmessungen = curFeldInhalt
                Case "1131"
                  curArtikel.Einband = curFeldInhalt
                Case "1032"
                  If strWaehrung = "" Then
                    strWaehrung = curFeldInhalt
                  End If
                Case "1019"
                  Select Case curFeldInhalt
                    Case "0"
                      intMWSTTyp = TypMWSTArt.Ohne
                    Case "1"
                      intMWSTTyp = TypMWSTArt.Halb
                    Case "2"
                      intMWSTTyp = TypMWSTArt.Voll
                    Case Else
                      intMWSTTyp = TypMWSTArt.NichtDefiniert
                  End Select
                ' Only the first non-zero price is kept. The last two characters are dropped and a
                ' comma is inserted before the final two digits, so '00129900' becomes '0012,99',
                ' which is 12.99 under a comma-decimal culture; text that is too short or
                ' unparseable gives 0.
                Case "1029"
                  If dblPreis <> 0 Then Exit Select
                  Try
                    Dim strPreis As String = Strings.Left(curFeldInhalt, curFeldInhalt.Length - 2).ToString
                    dblPreis = CDbl(strPreis.Insert(strPreis.Length - 2, ","))
                  Catch ex As Exception
                    dblPreis = 0
                  End Try
                Case "1129"
                  curArtikel.Gewicht = curFeldInhalt
                Case "1149"
                  If curArtikel.Schlagwort Is Nothing Then
                    curArtikel.Schlagwort = New clsBaseCollection
                  End If
                  curArtikel.Schlagwort.Add(curFeldInhalt)
                Case "1125"
                  curArtikel.ErscheinungsJahr = curFeldInhalt
              End Select
            Catch ex As Exception
              MsgBox(ex.Message)
            End Try
          Next
          ' Every record is added here; unlike the other two parsers, there is no check for child
          ' articles.
          curArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(dblPreis, strWaehrung, intMWSTTyp, blnGebOptRabat))
          curArtikel.MengeBestellen = 1
          curArtikel.BestellenBei = BestellenBeiBarsortiment.KNV
          lstArtikel.Add(curArtikel.Clone)
          LogDB.LogEintrag(LOGMODUL.IMPORT, "Artikel importiert (BWA-Format) - ISBN " & curArtikel.ISBN & " / EAN " & curArtikel.EAN)
        End If
      Next
    End If
    Return lstArtikel
  End Function

  Private Function doImportXML(ByVal strImportText) As List(Of clsBaseArtikel)
    Dim lstArtikel As New List(Of clsBaseArtikel)
    Return lstArtikel
  End Function
#End Region
#Region "/************************************************************************************************/"
#Region "/* Bestellen*/"
  ''' <summary>
  ''' Applies uniform order data to all positions. Only a True result marks the batch as done, which
  ''' makes the save handlers skip their prompt.
  ''' </summary>
  Private Sub cmd_setBestelldaten_Click(sender As System.Object, e As System.EventArgs) Handles cmd_setBestelldaten.Click
    If lstArtikel IsNot Nothing Then
      If objexport.BestelldatenFuerAlleUebernehmen(lstArtikel, True, True, True) Then
        BestelldatenEingetragen = True 'Completed
      End If
    End If
  End Sub
  ''' <summary>
  ''' Restores the main form if it is minimized so the dialogs and the order book can be seen, and
  ''' minimizes it again at the end if it was minimized before.
  ''' </summary>
  Private Sub cmd_BestellbuchSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles cmd_BestellbuchSpeichern.Click
    Dim blnisMinimized As Boolean = False
    If ObjectHandler.MainForm.WindowState = FormWindowState.Minimized Then
      blnisMinimized = True
      ObjectHandler.MainForm.WindowState = FormWindowState.Normal
    End If
    ObjectHandler.MainForm.BringToFront()
    Me.BringToFront()
    ' Order data is asked for only if it was not applied yet. Cancelling the dialog aborts the
    ' transfer, while answering No transfers the positions without it.
    If BestelldatenEingetragen = False Then
      Select Case objUtil.showMessageYesNo("Sollen einheitliche Kundendaten für alle Positionen übernommen werden?", "Bestelldaten eintragen", "Einheitliche Bestelldaten", "Ohne Bestelldaten", MessageBoxStyle.Standard)
        Case MsgBoxResult.Yes
          If objexport.BestelldatenFuerAlleUebernehmen(lstArtikel, True, False, True) = False Then 'Partly Completed
            objUtil.showMessageOK("Aktion wurde durch den Benutzer abgebrochen", "Fehler")
            Exit Sub
          End If
        Case MsgBoxResult.No
          'none
      End Select
    End If
    ' Positions are cleared and the form returns to the tray only when the transfer reports
    ' success; on failure they stay for another attempt.
    If objexport.BestellenGALRIVIK(lstArtikel) Then 'Partly completed
      deleteAllPositions()
      Me.setVisibility(False)
    Else
      objUtil.showMessageOK("Beim übertragen in das Bestellbuch ist ein unbekannter Fehler aufgetreten. Bitte kontaktieren Sie den DORDEREL Support", "Ausnahmefehler")
    End If
    If blnisMinimized = True Then
      ObjectHandler.MainForm.WindowState = FormWindowState.Minimized
    End If
  End Sub
  Private Sub cmd_NotizzettelSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles cmd_NotizzettelSpeichern.Click
    ' Null entries are skipped, and each position goes to the note pad with its own quantity. The
    ' note pad is then refreshed and saved once before the list is cleared.
    For i = 0 To lstArtikel.Count - 1
      If lstArtikel(i) IsNot Nothing Then
        ArtikelHandler.addNotizzettelArtikel(lstArtikel(i), lstArtikel(i).MengeBestellen)
      End If
    Next
    ObjectHandler.MainForm.RefreshNotizzettel(True, -1)
    objxml.tempArtikelSpeichern(False)
    deleteAllPositions()
    Me.setVisibility(False)
  End Sub
  Private Sub cmd_WarenkorbSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles cmd_WarenkorbSpeichern.Click
    ' The question about order data is asked only when ordering through GALRIVIK is active.
    ' Answering No marks every position with BestelldatenEingetragen.
    If Grunddaten.SettingsOrder.ActivateOrders And Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
      If Not BestelldatenEingetragen Then
        If objUtil.showMessageYesNo("Sollen einheitliche Kundendaten für alle Positionen übernommen werden?", "Bestelldaten eintragen", "Einheitliche Bestelldaten", "Ohne Bestelldaten", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
          If objexport.BestelldatenFuerAlleUebernehmen(lstArtikel, True, True, False) = False Then 'completed
            objUtil.showMessageOK("Aktion wurde durch den Benutzer abgebrochen", "Fehler")
            Exit Sub
          End If
        Else
          For i = 0 To lstArtikel.Count - 1
            lstArtikel(i).BestelldatenEingetragen = True
          Next
        End If
      End If
    End If
    ' The cart view is refreshed and the temporary article store is saved after every single
    ' position, not once at the end.
    For i = 0 To lstArtikel.Count - 1
      If lstArtikel(i) IsNot Nothing Then
        ArtikelHandler.addWarenkorbArtikel(lstArtikel(i), lstArtikel(i).MengeBestellen)
        ObjectHandler.MainForm.RefreshWarenkorb(True, -1)
        objxml.tempArtikelSpeichern(False)
      End If
    Next
    ' The success notice and the clearing of the list follow regardless of how many positions were
    ' transferred.
    objUtil.showPushInfo("Es wurden alle Positionen in den Warenkorb übertragen", 5)
    deleteAllPositions()
    Me.setVisibility(False)
  End Sub
#End Region
#Region "/************************************************************************************************/"
#Region "/* Positionen löschen*/"
  Private Sub cmd_DeleteCurrentPosition_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DeleteCurrentPosition.Click
    ' CurrentPosition is Nothing when no row is selected or its number is not in the list, which
    ' leads to the error message below.
    Dim curArtikel As clsBaseArtikel = CurrentPosition
    If curArtikel IsNot Nothing Then
      If objUtil.showMessageBoxDeleteArtikel(curArtikel) = MsgBoxResult.Yes Then
        ' The article is removed from the list first and the grid is then rebuilt from it, keeping
        ' the two in step.
        lstArtikel.Remove(curArtikel)
        reloadGrid()
      End If
    Else
      objUtil.showMessageOK("Keine Position zum löschen vorhanden bzw. ausgewählt. Aktion wird abgebrochen", "Fehler beim Löschen")
    End If
  End Sub
  Private Sub cmd_DeleteAllPositions_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DeleteAllPositions.Click
    If objUtil.showMessageYesNo("Sollen wirklich alle importierten Positionen gelöscht werden?", _
                                "Löschen", "Alle Positionen löschen", "Nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
      ' Besides clearing the positions, this resets the stock boxes and done flags so the form no
      ' longer shows data for a removed article.
      deleteAllPositions()
      resetBestandsdaten()
    End If
  End Sub
  Private Sub reloadGrid()
    ' The grid is emptied and refilled from lstArtikel, so any row whose article was removed from
    ' the list disappears.
    Me.grdArtikel.Rows.Clear()
    For Each curArtikel As clsBaseArtikel In lstArtikel
      addArticleToGrid(curArtikel)
    Next
  End Sub
  Private Sub deleteAllPositions()
    lstArtikel.Clear()
    reloadGrid()
    ' Clearing the list also clears BestelldatenEingetragen, so the next batch asks for order data
    ' again.
    BestelldatenEingetragen = False
  End Sub
#End Region

#Region "/* Visibility/Minimieren*/"
  Private Delegate Sub DEL_SetVisibiltity(ByVal isVisible As Boolean)
  ''' <summary>
  ''' False minimizes this form, shows the tray balloon for five seconds and swaps the tray menu
  ''' entries. True minimizes the main form and brings this one to the front.
  ''' </summary>
  Private Sub setVisibility(ByVal isVisible As Boolean)
    Control.CheckForIllegalCrossThreadCalls = False
    Try
      If isVisible = False Then
        Me.WindowState = FormWindowState.Minimized
        trayicon_Import.ShowBalloonTip(5000)
        Me.MinimierenToolStripMenuItem.Visible = False
        Me.AnzeigenToolStripMenuItem.Visible = True
        ShowInTaskbar = True
      Else
        ObjectHandler.MainForm.WindowState = FormWindowState.Minimized
        Me.MinimierenToolStripMenuItem.Visible = True
        Me.AnzeigenToolStripMenuItem.Visible = False
        ' Minimizing and then restoring forces a window-state change before the form is made
        ' visible, raised with setFrontWindows and BringToFront, and focused.
        Me.WindowState = FormWindowState.Minimized
        If Me.WindowState = FormWindowState.Minimized Then
          Me.WindowState = FormWindowState.Normal
        End If
        Me.Visible = True
        objUtil.setFrontWindows(Me.Text)
        Me.BringToFront()
        ShowInTaskbar = True
        Me.Refresh()
        Me.Focus()
      End If
    Catch ex As Exception
    End Try
    Control.CheckForIllegalCrossThreadCalls = True
  End Sub
  Private Sub setVisibility_old(ByVal isVisible As Boolean)
    Control.CheckForIllegalCrossThreadCalls = False
    Try
      If isVisible = False Then
        Me.WindowState = FormWindowState.Minimized
        trayicon_Import.ShowBalloonTip(3000)
        Me.MinimierenToolStripMenuItem.Visible = False
        Me.AnzeigenToolStripMenuItem.Visible = True
      Else
        If ObjectHandler.MainForm.WindowState = FormWindowState.Minimized Then
          If ObjectHandler.MainForm.EvrovanFormLastWindowState <> FormWindowState.Minimized Then
            ObjectHandler.MainForm.WindowState = ObjectHandler.MainForm.EvrovanFormLastWindowState
          Else
            ObjectHandler.MainForm.WindowState = FormWindowState.Normal
          End If
        Else
          Dim objFormWindowState As FormWindowState = ObjectHandler.MainForm.WindowState
          ObjectHandler.MainForm.WindowState = FormWindowState.Minimized
          Application.DoEvents()
          ObjectHandler.MainForm.WindowState = objFormWindowState
          Application.DoEvents()
        End If
        Me.WindowState = FormWindowState.Normal
        objUtil.setFrontWindows(Me.Text)
        ObjectHandler.MainForm.BringToFront()
        Application.DoEvents()
        ShowInTaskbar = True
        Application.DoEvents()
        Me.Visible = True
        Application.DoEvents()
        Me.MinimierenToolStripMenuItem.Visible = True
        Application.DoEvents()
        Me.AnzeigenToolStripMenuItem.Visible = False
        Application.DoEvents()
        Me.WindowState = FormWindowState.Normal
        Application.DoEvents()
        objUtil.setFrontWindows(Me.Text)
        Application.DoEvents()
        Me.BringToFront()
        Application.DoEvents()
        Me.Refresh()
        Application.DoEvents()
        Me.Activate()
      End If
    Catch ex As Exception
    End Try
    Control.CheckForIllegalCrossThreadCalls = True
  End Sub
  ''' <summary>
  ''' Double-clicking the tray icon opens the form.
  ''' </summary>
  Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles trayicon_Import.MouseDoubleClick
    Me.setVisibility(True)
  End Sub
  Private Sub cmd_Minimize_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Minimize.Click
    Me.setVisibility(False)
  End Sub
  Private Sub trayicon_Import_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles trayicon_Import.MouseClick
    ' A left click shows the tray context menu at the cursor, so the menu is reachable with either
    ' mouse button.
    If e.Button = Windows.Forms.MouseButtons.Left Then
      trayicon_Import.ContextMenuStrip.Show(Cursor.Position.X, Cursor.Position.Y)
    End If
  End Sub
  Private Sub AnzeigenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnzeigenToolStripMenuItem.Click
    Me.setVisibility(True)
  End Sub
  Private Sub ImportAusschaltenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportAusschaltenToolStripMenuItem.Click
    ' Turning off the import closes the form, which also ends the polling timer it owns.
    Me.close()
  End Sub
  Private Sub AutoImport_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Both tray icons are hidden while closing so they do not remain in the notification area.
    trayicon_Menu.Visible = False
    trayicon_Import.Visible = False
  End Sub
  Private Sub MinimierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MinimierenToolStripMenuItem.Click
    Me.setVisibility(False)
  End Sub
#End Region
#Region "/************************************************************************************************/"
#Region "/* Quantity Datagrid*/"
  Private Sub grdArtikel_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdArtikel.KeyUp
    ' The numeric keypad plus and minus keys change the selected position's quantity by one.
    If e.KeyCode = Keys.Add Then
      addMenge(1)
    ElseIf e.KeyCode = Keys.Subtract Then
      addMenge(-1)
    End If
  End Sub
  Private Sub addMenge(ByVal Anzahl As Integer)
    Dim curArtikel As clsBaseArtikel = CurrentPosition
    If curArtikel IsNot Nothing Then
      curArtikel.MengeBestellen += Anzahl
      ' The quantity never drops below 1 here: pressing minus at 1 gives 0, which is reset to 1.
      If curArtikel.MengeBestellen < 1 Then
        curArtikel.MengeBestellen = 1
      End If
      For i = 0 To Me.grdArtikel.Rows.Count - 1
        ' The row is found by matching its LfdNr cell to LfdNrIntern and is updated in place,
        ' without a full reload.
        If Me.grdArtikel.Rows(i).Cells("LfdNr").Value = curArtikel.LfdNrIntern Then
          Me.grdArtikel.Rows(i).Cells("Menge").Value = curArtikel.MengeBestellen
        End If
      Next
    End If
  End Sub
  Private Sub grdArtikel_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellEndEdit
    Dim curArtikel As clsBaseArtikel
    ' After any edit, every row is synced. A numeric quantity cell is copied into its article,
    ' while a non-numeric one such as 'abc' is reset to the stored quantity. Unlike addMenge, this
    ' path does not raise values below 1.
    For i = 0 To Me.grdArtikel.Rows.Count - 1
      curArtikel = ArtikelHandler.getArtikelViaInterneNummer(Me.grdArtikel.Rows(i).Cells(0).Value, lstArtikel, True)
      If IsNumeric(Me.grdArtikel.Rows(i).Cells("Menge").Value) Then
        curArtikel.MengeBestellen = Me.grdArtikel.Rows(i).Cells("Menge").Value
      Else
        Me.grdArtikel.Rows(i).Cells("Menge").Value = curArtikel.MengeBestellen
      End If
    Next
  End Sub
  Private Sub grdArtikel_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDown
    ' A left click on the quantity column enters edit mode at once, without a second click.
    If e.ColumnIndex = Me.grdArtikel.Columns("Menge").Index And e.Button = Windows.Forms.MouseButtons.Left Then
      Me.grdArtikel.BeginEdit(True)
    End If
  End Sub
#End Region
#Region "/************************************************************************************************/"
#Region "/* Verfügbarkeitsdaten*/"
  Private Sub DatenAbrufen()
    ' The grid stays disabled and the wait image visible until checkOLABeendet sees all four done
    ' flags. This also keeps a new selection from starting lookups that overlap these.
    Me.grdArtikel.Enabled = False
    pic_WaitLoad.Visible = True
    resetBestandsdaten()
    Dim thrUmbreit As Thread
    ' Sources that are not in use or not fully configured get their done flag set at once, since
    ' no setter will run for them.
    If Grunddaten.BratavanZugang.propOnlineBenutzen And Grunddaten.BratavanZugang.alleDatenVersorgt Then
      Dim thrBratavan As New Thread(AddressOf getBratavanDaten)
      thrBratavan.Start()
    Else
      blnBratavanAbgerufen = True
    End If
    If Grunddaten.KNVZugang.propOnlineBenutzen And Grunddaten.KNVZugang.alleDatenVersorgt Then
      Dim thrKNV As New Thread(AddressOf getKNVDaten)
      thrKNV.Start()
    Else
      blnKNVAbgerufen = True
    End If
    If Grunddaten.KOEZugang.propOnlineBenutzen And Grunddaten.KOEZugang.alleDatenVersorgt Then
      Dim thrKOE As New Thread(AddressOf getKOEDaten)
      thrKOE.Start()
    Else
      blnKOEAbgerufen = True
    End If
    ' The Umbreit thread always starts because getUmbreitDaten checks the configuration itself and
    ' must reach its setter to set the last done flag.
    thrUmbreit = New Thread(AddressOf getUmbreitDaten)
    thrUmbreit.Start()
  End Sub
  '''' <summary>
  ''''Setzt alle Lagerbestandsdaten zurück
  '''' </summary>
  Private Sub resetBestandsdaten()
    ' Resetting the flags makes AlleDatenAbgerufenOLA False until every source reports back. The
    ' discount images are removed and the group's text boxes are set to 'n.v.'.
    blnKNVAbgerufen = False
    blnKOEAbgerufen = False
    blnBratavanAbgerufen = False
    blnUmbreitAbgerufen = False
    Me.cmd_KNV_Rabatt.Image = Nothing
    Me.cmd_KOE_Rabatt.Image = Nothing
    Me.cmd_Bratavan_Rabatt.Image = Nothing
    Me.cmd_Umbreit_rabatt.Image = Nothing

    For i = 0 To Me.grp_Lagerbestand.Controls.Count - 1
      Try
        ' Only TextBox controls are changed; other controls in the group keep their content.
        If TypeName(Me.grp_Lagerbestand.Controls(i)) = "TextBox" Then
          DirectCast(Me.grp_Lagerbestand.Controls(i), TextBox).Text = "n.v."
        End If
      Catch ex As Exception
      End Try
    Next
  End Sub

#Region "/* KÖLN*/"
  ''' <summary>
  ''' Runs on a worker thread and fills objKOEArtikel, then hands over to setKOEDaten on the UI
  ''' thread.
  ''' </summary>
  Private Sub getKOEDaten()
    ' The same client class as getBratavanDaten serves this lookup, constructed with True and
    ' pointed at SuchArt.DB_KOE.
    Dim objBBSAPI As New clsBratavanApi(True)
    objBBSAPI.curDB = SuchArt.DB_KOE
    If myArtikel IsNot Nothing Then
      If Grunddaten.KOEZugang.FTPOLA Then
        Dim objKOEOLA As New clsKOEOLA
        ' The query works on a clone whose availability and discount fields are emptied first, so
        ' values carried over from the import cannot show through if the FTP query leaves them
        ' unset.
        objKOEArtikel = myArtikel.Clone
        objKOEArtikel.Meldenummer = ""
        objKOEArtikel.MeldeText = ""
        objKOEArtikel.Lieferbarkeitsdatum = ""
        objKOEArtikel.MengeLieferbar = ""
        objKOEArtikel.Rabatt.clearCollection()
        objKOEArtikel.RabattStaffel.clearCollection()
        objKOEArtikel.Lieferbar = False
        LogDB.LogEintrag(LOGMODUL.BIBLIO, "OLA Via FTP gestartet")
        objKOEOLA.KOE_OLA(objKOEArtikel)
        LogDB.LogEintrag(LOGMODUL.BIBLIO, "OLA via FTP beendet")
        'Daraufhin müssen wir noch die Preise ergänzen, da diese ohnehin nur via Metadatenabgleich kommen:
        Dim objKOEArtikelMetadaten As clsBaseArtikel = Nothing
        ' Prices come from a separate metadata lookup. They replace those of both the clone and
        ' the selected position only when at least one price was returned.
        objKOEArtikelMetadaten = objBBSAPI.getArtikelViaISBN(myArtikel)
        If objKOEArtikelMetadaten IsNot Nothing AndAlso objKOEArtikelMetadaten.Preise IsNot Nothing AndAlso objKOEArtikelMetadaten.Preise.Count > 0 Then
          objKOEArtikel.Preise = objKOEArtikelMetadaten.Preise
          myArtikel.Preise = objKOEArtikel.Preise
        End If
      Else
        ' Without the FTP query, the metadata result also serves as the availability result. Its
        ' prices replace the position's only when PreisAenderugsdatum is set and at least one
        ' price exists.
        objKOEArtikel = objBBSAPI.getArtikelViaISBN(myArtikel)
        If objKOEArtikel IsNot Nothing AndAlso objKOEArtikel.PreisAenderugsdatum IsNot Nothing AndAlso objKOEArtikel.Preise.Count > 0 Then
          myArtikel.Preise = objKOEArtikel.Preise
        End If
      End If
    End If
    Try
      ' Invoke runs setKOEDaten on the UI thread and waits for it. If the form is already closed
      ' the call fails, and the error is logged.
      Me.Invoke(objSetKOEDaten)
    Catch ex As Exception
      LogDB.LogEintrag(LOGMODUL.BIBLIO, "OLA Fehler: " & ex.Message)
    End Try
  End Sub
  ''' <summary>
  ''' The delegate fields are created once per form so each worker thread can pass its setter to
  ''' Invoke.
  ''' </summary>
  Private Delegate Sub KoeDownloader()
  Dim objSetKOEDaten As KoeDownloader = AddressOf setKOEDaten
  Private Sub setKOEDaten()
    blnKOEAbgerufen = True
    If myArtikel IsNot Nothing Then
      If objKOEArtikel IsNot Nothing Then
        If objKOEArtikel.Verlagsbestellung Then
          objKOEArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
        Else
          objKOEArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann
        End If
        ' A non-empty Meldenummer means the item cannot be delivered: the quantity defaults to '0'
        ' and the message text is shown. Otherwise the item counts as available.
        If objKOEArtikel.Meldenummer <> "" Then
          txt_KOE_Verfuegbar.Text = "nein"
          txt_KOE_Menge.Text = clsBaseFunctions.nz(objKOEArtikel.MengeLieferbar, "0")
          txt_KOE_Meldenummer.Text = clsBaseFunctions.nz(objKOEArtikel.MeldeText, "n.v.")
        Else
          txt_KOE_Menge.Text = clsBaseFunctions.nz(objKOEArtikel.MengeLieferbar, "n.v.")
          txt_KOE_Verfuegbar.Text = "ja"
          txt_KOE_Meldenummer.Text = " - "
        End If
        If objKOEArtikel.Preise IsNot Nothing AndAlso objKOEArtikel.Preise.Count > 0 Then
          txt_KOE_Preis.Text = objKOEArtikel.Preise(0).VKBrutto
        End If
      Else
        txt_KOE_Verfuegbar.Text = "n.v."
        txt_KOE_Menge.Text = "n.v."
        txt_KOE_Meldenummer.Text = "n.v."
      End If
    End If
    ' DoEvents lets the text box updates paint before the completion check and the discount
    ' ranking run.
    Application.DoEvents()
    checkOLABeendet()
    highlightRabatt()
  End Sub
#End Region
#Region "/* KNV*/"
  ''' <summary>
  ''' Runs on a worker thread; fills objKNVArtikel and objKNVOLA and then hands over to setKNVDaten.
  ''' </summary>
  Private Sub getKNVDaten()
    Dim objKNVAPI As New clsKNVAPI
    If myArtikel IsNot Nothing Then
      ' The metadata lookup supplies the discount data that highlightRabatt reads, while
      ' StartQuickOla supplies the availability that setKNVDaten shows.
      objKNVArtikel = objKNVAPI.getArtikelViaISBN(myArtikel)
      If objKNVArtikel IsNot Nothing Then
        objKNVArtikel.BestellenBei = BestellenBeiBarsortiment.KNV
      End If
      If myArtikel.EAN <> "" Then
        objKNVOLA = objKNVAPI.StartQuickOla(myArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
      Else
        objKNVOLA = objKNVAPI.StartQuickOla(myArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
      End If
    End If
    Try
      ' Errors from Invoke, for example after the form has closed, are ignored.
      Me.Invoke(objSetKNVDaten)
    Catch ex As Exception
    End Try
  End Sub
  Private Delegate Sub KNVDownloader()
  Dim objSetKNVDaten As KNVDownloader = AddressOf setKNVDaten
  Private Sub setKNVDaten()
    blnKNVAbgerufen = True
    Dim objKNVAPI As New clsKNVAPI
    If myArtikel IsNot Nothing Then
      ' Only the first response record is evaluated; without one, all three boxes show 'n.v.'.
      If objKNVOLA.OLAResponseRecord(0) IsNot Nothing Then
        ' A deliverable quantity of 0 shows 'nein' with the message number and text; any other
        ' value shows 'ja'. The quantity box shows the number only when it is positive, so a
        ' negative quantity yields 'ja' with quantity 'n.v.'.
        If (objKNVOLA.OLAResponseRecord(0).Lieferbaremenge) = 0 Then
          txt_KNV_Verfuegbar.Text = "nein"
          If objKNVOLA.OLAResponseRecord(0).Meldenummer > 0 Then
            ' If appending Meldetext fails, only the number is shown.
            Try
              txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString & " " & objKNVOLA.OLAResponseRecord(0).Meldetext
            Catch ex As Exception
              txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString
            End Try
          Else
            txt_KNV_Meldenummer.Text = "n.v."
          End If
        Else
          txt_KNV_Verfuegbar.Text = "ja"
        End If

        If (objKNVOLA.OLAResponseRecord(0).Lieferbaremenge) > 0 Then
          txt_KNV_Menge.Text = objKNVOLA.OLAResponseRecord(0).Lieferbaremenge.ToString
        Else
          txt_KNV_Menge.Text = "n.v."
          If objKNVOLA.OLAResponseRecord(0).Meldenummer > 0 Then
            Try
              txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString & " " & objKNVOLA.OLAResponseRecord(0).Meldetext
            Catch ex As Exception
              txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString
            End Try
          Else
            txt_KNV_Meldenummer.Text = "n.v."
          End If
        End If
      Else
        txt_KNV_Verfuegbar.Text = "n.v."
        txt_KNV_Menge.Text = "n.v."
        txt_KNV_Meldenummer.Text = "n.v."
      End If
    End If
    Application.DoEvents()
    checkOLABeendet()
    highlightRabatt()
  End Sub
#End Region
#Region "INIT DATENABRUF - UMBREIT"
  ''' <summary>
  ''' Runs on a worker thread and fills objUmbreitArtikel and strUmbreitMenge before handing over to
  ''' setUmbreitDaten.
  ''' </summary>
  Private Sub getUmbreitDaten()
    Dim objUmbreitAPI As New clsUmbreitAPI()
    ' The article lookup runs only with a full Umbreit configuration. Otherwise objUmbreitArtikel
    ' is set to Nothing, so highlightRabatt skips it.
    If Grunddaten.UmbreitZugang.propOnlineBenutzen And Grunddaten.UmbreitZugang.alleDatenVersorgt Then
      objUmbreitArtikel = objUmbreitAPI.getArtikelViaISBN(myArtikel)
    Else
      objUmbreitArtikel = Nothing
    End If
    If objUmbreitArtikel IsNot Nothing Then
      objUmbreitArtikel.BestellenBei = BestellenBeiBarsortiment.Umbreit
    End If
    If myArtikel IsNot Nothing Then
      ' The quick query uses the EAN when present, otherwise the ISBN. With neither,
      ' strUmbreitMenge keeps its earlier value.
      If myArtikel.EAN <> "" Then
        strUmbreitMenge = objUmbreitAPI.StartQuickOla(myArtikel.EAN, "99")
      ElseIf myArtikel.ISBN <> "" Then
        strUmbreitMenge = objUmbreitAPI.StartQuickOla(myArtikel.ISBN, "99")
      End If
    End If
    Try
      Me.Invoke(objSetUmbreitDaten)
    Catch ex As Exception
    End Try
  End Sub
  Private Delegate Sub UmbreitDownloader()
  Dim objSetUmbreitDaten As UmbreitDownloader = AddressOf setUmbreitDaten
  Private Sub setUmbreitDaten()
    blnUmbreitAbgerufen = True
    If myArtikel IsNot Nothing Then
      txt_Umbreit_Menge.Text = strUmbreitMenge
      ' 'n.v.' is stripped before the integer conversion. A quantity such as '5' gives 'ja', while
      ' '0' gives 'nein'.
      If CInt(clsBaseFunctions.nz(txt_Umbreit_Menge.Text.Replace("n.v.", ""), 0)) > 0 Then
        txt_Umbreit_Verfuegbar.Text = "ja"
      Else
        txt_Umbreit_Verfuegbar.Text = "nein"
      End If
    End If
    Application.DoEvents()
    checkOLABeendet()
    highlightRabatt()
  End Sub
#End Region
#Region "/* BRATAVAN*/"
  ''' <summary>
  ''' Runs on a worker thread and fills objBratavanArtikel; no separate availability query is made
  ''' for this source.
  ''' </summary>
  Private Sub getBratavanDaten()
    Dim objBBSAPI As New clsBratavanApi(False)
    objBratavanArtikel = objBBSAPI.getArtikelViaISBN(myArtikel)
    Try
      Me.Invoke(objSetBratavanDaten)
    Catch ex As Exception
    End Try
  End Sub
  Private Delegate Sub BratavanDownloader()
  Dim objSetBratavanDaten As BratavanDownloader = AddressOf setBratavanDaten
  Private Sub setBratavanDaten()
    blnBratavanAbgerufen = True
    If objBratavanArtikel IsNot Nothing Then
      ' The supplier variant follows Verlagsbestellung, as in setKOEDaten and checkBestellenBei.
      If objBratavanArtikel.Verlagsbestellung Then
        objBratavanArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
      Else
        objBratavanArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan
      End If
      ' Availability comes from Lieferbar, with quantity and message text falling back to 'n.v.'.
      If objBratavanArtikel.Lieferbar Then
        txt_Bratavan_Verfuegbar.Text = "ja"
      Else
        txt_Bratavan_Verfuegbar.Text = "nein"
      End If
      txt_Bratavan_Menge.Text = clsBaseFunctions.nz(objBratavanArtikel.MengeLieferbar, "n.v.")
      txt_Bratavan_Meldenummer.Text = clsBaseFunctions.nz(objBratavanArtikel.MeldeText, "n.v.")
    Else
      txt_Bratavan_Verfuegbar.Text = "n.v."
      txt_Bratavan_Menge.Text = "n.v."
      txt_Bratavan_Meldenummer.Text = "n.v."
    End If
    Application.DoEvents()
    checkOLABeendet()
    highlightRabatt()
  End Sub
#End Region
#End Region
#Region "/************************************************************************************************/"
#Region "/* Rabattberechnungen*/"
  ''' <summary>
  ''' Runs after every source reports back, so the markings reflect the supplier objects held in the
  ''' form's fields at that moment. It is recomputed with each further result.
  ''' </summary>
  Private Sub highlightRabatt()
    Dim rabattip As New Dictionary(Of String, Double)

    'Rabatte aller Lieferanten einholen, und in Dictionary einfügen
    'Bedingung: Rabatte dürfen nicht gestaffelt sein
    'Bedingung: Bestseller-Rabatte bleiben unberücksichtigt
    'Hinweis: einfach fortlaufend setzen für weitere (Umbreit, KNV, Bratavan)
    On Error Resume Next
    ' Only suppliers whose first discount tier is 1, meaning an untiered rate, enter the
    ' dictionary. The rate text gets a comma for the decimal, so '30.5' becomes 30.5 under a
    ' comma-decimal culture.
    If objKOEArtikel IsNot Nothing Then
      If CDbl(objKOEArtikel.RabattStaffel(0)) = 1 Then
        rabattip.Add("KOE", CDbl(Replace(objKOEArtikel.Rabatt(0), ".", ",")))
      End If
    End If
    If objKNVArtikel IsNot Nothing Then
      If CDbl(objKNVArtikel.RabattStaffel(0)) = 1 Then
        rabattip.Add("KNV", CDbl(Replace(objKNVArtikel.Rabatt(0), ".", ",")))
      End If
    End If
    If objUmbreitArtikel IsNot Nothing Then
      If CDbl(objUmbreitArtikel.RabattStaffel(0)) = 1 Then
        rabattip.Add("UMBREIT", CDbl(Replace(objUmbreitArtikel.Rabatt(0), ".", ",")))
      End If
    End If
    If objBratavanArtikel IsNot Nothing Then
      If CDbl(objBratavanArtikel.RabattStaffel(0)) = 1 Then
        rabattip.Add("BRATAVAN", CDbl(Replace(objBratavanArtikel.Rabatt(0), ".", ",")))
      End If
    End If

    'Alle Bilder entfernen
    Me.cmd_KOE_Rabatt.Image = Nothing
    Me.cmd_Bratavan_Rabatt.Image = Nothing
    Me.cmd_Umbreit_rabatt.Image = Nothing
    Me.cmd_KNV_Rabatt.Image = Nothing
    ' Rates are sorted highest first, so the first entry is the supplier with the best untiered
    ' rate; for example, KOE 30 and KNV 25 put KOE first.
    Dim sortedRabatte As Dictionary(Of String, Double) = (From entry In rabattip Order By entry.Value Descending).ToDictionary(Function(pair) pair.Key, Function(pair) pair.Value)

    'Ermittlung, welche Kombination aus Lieferant-Rabattsatz gegengeprüft werden muss.
    Dim tempLieferantKuerzel As String
    Dim frstEntry = sortedRabatte.First
    tempLieferantKuerzel = frstEntry.Key
    'Jetzt erhält nur der Lieferant das Label auf seinem Rabattbtn (inklusive Tooltip), welcher den 1. Platz in der Rabattrangliste hält!
    Me.ToolTip1.SetToolTip(Me.cmd_KOE_Rabatt, "Rabatt: " & sortedRabatte.Item("KOE") & "%")
    Me.ToolTip1.SetToolTip(Me.cmd_Bratavan_Rabatt, "Rabatt: " & sortedRabatte.Item("BRATAVAN") & "%")
    Me.ToolTip1.SetToolTip(Me.cmd_Umbreit_rabatt, "Rabatt: " & sortedRabatte.Item("UMBREIT") & "%")
    Me.ToolTip1.SetToolTip(Me.cmd_KNV_Rabatt, "Rabatt: " & sortedRabatte.Item("KNV") & "%")

    'Da das image jedes mal neu für den attraktivsten Lieferanten gesetzt wird, können wir Image-Löschung ignorieren
    'Natürlich könnte es sein dass mehrere Lieferanten auf dem 1. Platze in der Rabattrangliste landen und gleichermaßen das image erhalten. Zur Zeit erhält pro Durchlauf aber immer nur einer das Bild, wird gerade nur einer überprüft.
    'Entscheidend ist letztlich was zuletzt gesetzt wird, und da dies die Rangliste abarbeitet, wird alles in Ordnung sein.
    'Eine Funktionserweiterung, welche mehrere Lieferanten markiert, muss sich eben darum kümmern. Bis dahin sollte der kleinste Lieferant seinen attraktiven Rabattsatz sichtbar machen ;-)    
    Select Case tempLieferantKuerzel
      Case "KOE"
        Me.cmd_KOE_Rabatt.Image = My.Resources.check
      Case "BRATAVAN"
        Me.cmd_Bratavan_Rabatt.Image = My.Resources.check
      Case "UMBREIT"
        Me.cmd_Umbreit_rabatt.Image = My.Resources.check
      Case "KNV"
        Me.cmd_KNV_Rabatt.Image = My.Resources.check
    End Select

    ' Under Resume Next, an error in an If condition continues inside the Then block, and the
    ' Err.Number test stops a missing supplier from getting the check image. Ties with the top
    ' rate all get the check, lower rates get Loeschen, and missing ones get no image. For
    ' example, KOE 30, KNV 30 and Bratavan 25 with no Umbreit rate give checks on KOE and KNV,
    ' Loeschen on Bratavan and nothing on Umbreit.
    If rabattip("KOE") = rabattip.Item(tempLieferantKuerzel) Then
      If Err.Number = 0 Then
        Me.cmd_KOE_Rabatt.Image = My.Resources.check
      End If
    Else
      Me.cmd_KOE_Rabatt.Image = My.Resources.Loeschen
    End If
    Err.Clear()

    If rabattip("KNV") = rabattip.Item(tempLieferantKuerzel) Then
      If Err.Number = 0 Then
        Me.cmd_KNV_Rabatt.Image = My.Resources.check
      End If
      Err.Clear()
    Else
      Me.cmd_KNV_Rabatt.Image = My.Resources.Loeschen
    End If
    Err.Clear()

    If rabattip("UMBREIT") = rabattip.Item(tempLieferantKuerzel) Then
      If Err.Number = 0 Then
        Me.cmd_Umbreit_rabatt.Image = My.Resources.check
      End If
    Else
      Me.cmd_Umbreit_rabatt.Image = My.Resources.Loeschen
    End If
    Err.Clear()

    If rabattip("BRATAVAN") = rabattip.Item(tempLieferantKuerzel) Then
      If Err.Number = 0 Then
        Me.cmd_Bratavan_Rabatt.Image = My.Resources.check
      End If
    Else
      Me.cmd_Bratavan_Rabatt.Image = My.Resources.Loeschen
    End If
    Err.Clear()

  End Sub
#End Region
#End Region
#End Region

#Region "DATENABFRAGE kicken an"
  Private Sub grdArtikel_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdArtikel.SelectionChanged
    ' Every change of selection stores the new position and, if there is one, starts a full
    ' availability and discount lookup.
    myArtikel = CurrentPosition
    If myArtikel IsNot Nothing Then
      DatenAbrufen()
    End If
  End Sub
  Private Sub checkOLABeendet()
    ' Called by each setter. Only the last one to finish, when all four flags are True, re-enables
    ' the grid and hides the wait image.
    If AlleDatenAbgerufenOLA Then
      Me.grdArtikel.Enabled = True
      pic_WaitLoad.Visible = False
    End If
  End Sub
#End Region
#End Region

#End Region
#End Region
#End Region
#End Region

#Region "Properties"

#Region "/* Private Properties */"
  Private ReadOnly Property AlleDatenAbgerufenOLA() As Boolean
    Get
      ' And evaluates all four flags without short-circuiting. The result is True only when every
      ' source has reported back or was skipped.
      Return blnKNVAbgerufen And blnKOEAbgerufen And blnBratavanAbgerufen And blnUmbreitAbgerufen
    End Get
  End Property
  Private ReadOnly Property CurrentPosition As clsBaseArtikel
    Get
      Try
        ' The selected row's LfdNr cell identifies the article in lstArtikel. With no selected
        ' row, SelectedRows(0) throws, which is caught and yields Nothing.
        Dim intZeile_Aktiv As Integer = Me.grdArtikel.SelectedRows(0).Cells("LfdNr").Value
        ' Negative numbers, and numbers not found in the list, also yield Nothing.
        If intZeile_Aktiv >= 0 Then
          Dim curArtikel_Aktiv As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(intZeile_Aktiv, lstArtikel, False)
          If curArtikel_Aktiv IsNot Nothing Then
            Return curArtikel_Aktiv
          End If
        End If
      Catch ex As Exception
      End Try
      Return Nothing
    End Get
  End Property
#End Region

#End Region

End Class
