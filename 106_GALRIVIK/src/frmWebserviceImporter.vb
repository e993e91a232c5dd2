' Reads a delimited text file into memory, lets the user map its header columns to article fields
' through combo boxes, turns each data row into an ArtikelStruct, and uploads the articles as
' offers through the BelleTra web service in batches. The steps must run in order. cmd_Einlesen
' fills lstCSV and the mapping boxes. cmd_Start then builds lstImportedArtikel from lstCSV using
' the selected indexes. Finally cmd_StartUpload sends lstImportedArtikel. Row 0 of lstCSV holds
' the header line, so conversion starts at row 1.
Imports BelleTra.WebService
Imports BelleTra.WebService.SOAP
Imports System.Text

Public Class frmWebserviceImporter
    Private objutil As New clsUtils
    Private strPathCSVFile As String = ""
    ''' <summary>
    ''' Each entry is one line of the file split at the delimiter; entry 0 is the header, later
    ''' entries are data rows.
    ''' </summary>
    Private lstCSV As New List(Of String())
    Private lstResult As New List(Of List(Of String))
    Public ReadOnly Property Result() As List(Of List(Of String))
        Get
            Return lstResult
        End Get
    End Property

    ''' <summary>
    ''' Set by cmd_Start_Click and read by cmd_StartUpload_Click; it stays Nothing until a
    ''' conversion has run.
    ''' </summary>
    Private lstImportedArtikel As List(Of ArtikelStruct)

    Const aktServer As BelleTra.WebService.WebService.ServerNrEnum = BelleTra.WebService.WebService.ServerNrEnum.ProduktivLinux


    Private Sub ImportCSV_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub


    ''' <summary>
    ''' Needs a non-empty delimiter, then clears earlier mappings and rows before asking for a file,
    ''' so each read starts from an empty lstCSV.
    ''' </summary>
    Private Sub EinlesenCSV()
        Dim strHeader As String = ""
        Dim strQ, strDibis, strEE As String : strQ = "" : strDibis = "" : strEE = ""
        Dim delimiter As String = ";"
        If txt_Delimiter.Text = "" Then
            objutil.showPushInfo("Es wurde kein Trennzeichen angegeben. Einlesen nicht möglich", 10)
            Exit Sub
        End If
        delimiter = txt_Delimiter.Text
        Me.clearContent()
        OpenFileDialog1.Filter = "CSV Dateien (*.csv)|*.csv"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" AndAlso System.IO.File.Exists(OpenFileDialog1.FileName) Then
            Using sr As IO.StreamReader = New IO.StreamReader(OpenFileDialog1.FileName, getEncoding())
                Dim strHH As String() 'Header
                Dim strLine As String = ""
                strLine = sr.ReadLine()
                Dim lngNumLine As Long
                Dim lngNumCol As Long
                lngNumCol = 1
                ' Reads the whole file a second time only to count its lines for the progress bar
                ' maximum.
                lngNumLine = System.IO.File.ReadAllLines(OpenFileDialog1.FileName).Count
                prg_Status.Minimum = 1
                prg_Status.Maximum = lngNumLine

                Try

                    If strLine IsNot Nothing Then
                        strHH = Split(strLine, delimiter, -1, CompareMethod.Binary)
                        Me.lstCSV.Add(strHH)
                    End If
                    lbl_Status.Text = "CSV-Datei wird eingelesen..."
                    Do While Not sr.EndOfStream
                        strLine = sr.ReadLine()
                        If strLine IsNot Nothing Then
                            ' Reading stops at the first line that is shorter than 20 characters
                            ' once "#NV" markers and delimiters are removed. For example,
                            ' ";;#NV;;" shrinks to an empty string and ends the loop, so nothing
                            ' after it is read.
                            If strLine.Replace("#NV", "").Replace(txt_Delimiter.Text, "").Length < 20 Then
                                Exit Do
                            End If
                            ' Question marks are stripped from data lines before splitting; the
                            ' header line is split unchanged.
                            Me.lstCSV.Add(Split(strLine.Replace("?", ""), delimiter, -1, CompareMethod.Binary))
                            prg_Status.Value = lngNumCol
                            ' Every tenth row yields to the message loop so the progress bar and
                            ' label can repaint during long reads.
                            If lngNumCol Mod 10 = 0 Then
                                Application.DoEvents()
                            End If
                            lngNumCol = lngNumCol + 1
                        End If
                    Loop
                Catch ex As Exception

                End Try

                ' Every mapping box receives the header fields in column order, so a box's
                ' SelectedIndex equals the column index that cmd_Start_Click reads from each row.
                For zahl2 As Integer = 0 To Me.lstCSV(0).Count - 1
                    Me.cmb_ISBN.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Autor.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Titel.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Verlag.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_ArtNr.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Preis.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Mwst.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Erscheinungsjahr.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_BildURL.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Zusatztext.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Einband.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Ausgabe.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Seiten.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Zusatz1.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Zusatz2.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Zusatz3.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_zusatz4.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_Zusatz5.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_AbmessungLength.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_AbmessungWidth.Items.Add(Me.lstCSV(0)(zahl2))
                    Me.cmb_AbmessungHeight.Items.Add(Me.lstCSV(0)(zahl2))
                Next

            End Using

        End If
        ' Clearing the name makes a later cancelled dialog leave it empty, so the check before
        ' opening the file skips reading.
        OpenFileDialog1.FileName = ""
        lbl_Status.Text = "Einlesen der CSV Datei erfolgreich abgeschlossen."
    End Sub

    ''' <summary>
    ''' Only the form's direct child controls are checked. cmd_Encoding keeps its items because
    ''' getEncoding reads its text.
    ''' </summary>
    Private Sub clearContent()
        For zahl As Integer = 0 To Me.Controls.Count - 1

            If TypeName(Me.Controls(zahl)) = "ComboBox" Then
                If Me.Controls(zahl).Name <> "cmb_Encoding" Then
                    DirectCast(Me.Controls(zahl), ComboBox).Items.Clear()
                End If
            End If
        Next
        Me.lstCSV.Clear()

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Converts each data row, skipping the header at index 0. A field whose mapping box has no
    ''' selection (index -1) keeps the ArtikelStruct default.
    ''' </summary>
    Private Sub cmd_Start_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Start.Click
        Dim lstArtikel As New List(Of ArtikelStruct)
        Me.prg_Status.Maximum = Me.lstCSV.Count
        For zahl As Integer = 1 To Me.lstCSV.Count - 1
            Me.prg_Status.Value = zahl
            Me.lbl_Status.Text = "Artikel " & zahl.ToString & " von " & prg_Status.Maximum.ToString & " wird Konvertiert"
            Application.DoEvents()
            Dim NewArtikel As New ArtikelStruct
            'Ist der ISBN im Array vorhanden?
            If Me.cmb_ISBN.SelectedIndex > -1 Then
                NewArtikel.ISBN = lstCSV(zahl)(Me.cmb_ISBN.SelectedIndex)
            End If
            If Me.cmb_Autor.SelectedIndex > -1 Then
                NewArtikel.Autor = lstCSV(zahl)(Me.cmb_Autor.SelectedIndex)
            End If
            If cmb_Titel.SelectedIndex > -1 Then
                NewArtikel.Titel = lstCSV(zahl)(Me.cmb_Titel.SelectedIndex)
            End If
            If Me.cmb_Verlag.SelectedIndex > -1 Then
                NewArtikel.Verlag = lstCSV(zahl)(Me.cmb_Verlag.SelectedIndex)
            End If
            If Me.cmb_ArtNr.SelectedIndex > -1 Then
                NewArtikel.ArtikelNummer = lstCSV(zahl)(Me.cmb_ArtNr.SelectedIndex)
            End If
            If Me.cmb_Preis.SelectedIndex > -1 Then
                Try
                    ' Dots become commas and the euro sign is removed before conversion, so "12.50
                    ' €" becomes "12,50". If conversion fails, Preis keeps its default and only a
                    ' console line is written.
                    NewArtikel.Preis = CType(Trim(Me.lstCSV(zahl)(Me.cmb_Preis.SelectedIndex).Replace(".", ",").Replace("€", "")), Decimal)
                Catch ex As Exception
                    Console.WriteLine("Fehler beim Konvertieren des Preises to Decimal")
                End Try

            End If
            ' MwStArt
            If Me.cmb_Mwst.SelectedIndex > -1 Then
                ' The rate is matched as text after the dot-to-comma swap, so "0.19" and "19" both
                ' give voll, while "19%" or "0,190" give NichtDefiniert. Without a mapped column,
                ' the default dropdown's SelectedIndex is stored directly as the enum value, so
                ' its entry order must follow TypMWSTArt.
                Dim strMwst As String = Me.lstCSV(zahl)(Me.cmb_Mwst.SelectedIndex).Replace(".", ",")

                Select Case strMwst
                    Case "0,19", "19"
                        NewArtikel.MwStArt = TypMWSTArt.voll

                    Case "0,07", "7"
                        NewArtikel.MwStArt = TypMWSTArt.Halb

                    Case "0,00", "0"
                        NewArtikel.MwStArt = TypMWSTArt.Ohne
                    Case Else
                        NewArtikel.MwStArt = TypMWSTArt.NichtDefiniert
                End Select
            Else
                'Auswahl aus Dropdown
                NewArtikel.MwStArt = cmb_StdMwst.SelectedIndex
            End If
            If Me.cmb_Erscheinungsjahr.SelectedIndex > -1 Then
                Try
                    ' A value that cannot be assigned is ignored and the year keeps its default.
                    NewArtikel.Erscheinungsjahr = Me.lstCSV(zahl)(Me.cmb_Erscheinungsjahr.SelectedIndex)
                Catch ex As Exception

                End Try

            End If
            If Me.cmb_BildURL.SelectedIndex > -1 Then
                ' An image is attached only when a URL column is mapped; otherwise Bild keeps its
                ' default.
                Dim NewBildstruct As New BildStruct
                NewBildstruct.URL = Me.lstCSV(zahl)(Me.cmb_BildURL.SelectedIndex)
                NewArtikel.Bild = NewBildstruct
            End If
            If Me.cmb_Einband.SelectedIndex > -1 Then
                NewArtikel.Einband = Me.lstCSV(zahl)(Me.cmb_Einband.SelectedIndex)
            End If
            If Me.cmb_Ausgabe.SelectedIndex > -1 Then
                NewArtikel.Ausgabe = Me.lstCSV(zahl)(Me.cmb_Ausgabe.SelectedIndex)
            End If
            If Me.cmb_Zusatztext.SelectedIndex > -1 Then
                NewArtikel.Zusatztext = Me.lstCSV(zahl)(Me.cmb_Zusatztext.SelectedIndex)
            End If
            ' Pages, the extra fields and dimensions are appended to Zusatztext, each on a new
            ' line. Pages, Zusatz1 and the dimensions get labels, while Zusatz2 to Zusatz5 are
            ' appended bare. If no Zusatztext column is mapped, the text begins with a line break.
            If Me.cmb_Seiten.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & "Seiten: " & Me.lstCSV(zahl)(Me.cmb_Seiten.SelectedIndex)
            End If
            If Me.cmb_Zusatz1.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & "Zusatz: " & Me.lstCSV(zahl)(Me.cmb_Zusatz1.SelectedIndex)
            End If
            If Me.cmb_Zusatz2.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & Me.lstCSV(zahl)(Me.cmb_Zusatz2.SelectedIndex)
            End If
            If Me.cmb_Zusatz3.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & Me.lstCSV(zahl)(Me.cmb_Zusatz3.SelectedIndex)
            End If
            If Me.cmb_zusatz4.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & Me.lstCSV(zahl)(Me.cmb_zusatz4.SelectedIndex)
            End If
            If Me.cmb_Zusatz5.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & Me.lstCSV(zahl)(Me.cmb_Zusatz5.SelectedIndex)
            End If
            If Me.cmb_AbmessungLength.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & " - Länge: " & Me.lstCSV(zahl)(Me.cmb_AbmessungLength.SelectedIndex)
            End If
            If Me.cmb_AbmessungWidth.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & " - Breite: " & Me.lstCSV(zahl)(Me.cmb_AbmessungWidth.SelectedIndex)
            End If
            If Me.cmb_AbmessungHeight.SelectedIndex > -1 Then
                NewArtikel.Zusatztext &= vbNewLine & " - Höhe: " & Me.lstCSV(zahl)(Me.cmb_AbmessungHeight.SelectedIndex)
            End If
            lstArtikel.Add(NewArtikel)
        Next
        lbl_Status.Text = "Alle Artikel wurden konvertiert und sind bereit für den Upload."
        ' Replaces any earlier conversion result in full.
        lstImportedArtikel = lstArtikel


    End Sub

    Private Sub cmd_Einlesen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Einlesen.Click
        Me.EinlesenCSV()

    End Sub

    ''' <summary>
    ''' Maps the encoding box text to an Encoding. Empty or unrecognised text falls through to UTF7.
    ''' </summary>
    Private Function getEncoding() As System.Text.Encoding
        Select Case Me.cmb_Encoding.Text
            Case "ASCII"
                Return Encoding.ASCII
            Case "UTF7"
                Return Encoding.UTF7
            Case "UTF8"
                Return Encoding.UTF8
            Case "UTF32"
                Return Encoding.UTF32
            Case "UNICODE"
                Return Encoding.Unicode
            Case "BIGENDIAN"
                Return Encoding.BigEndianUnicode
            Case Else

        End Select
        Return Encoding.UTF7
    End Function
    Private Sub cmd_StartUpload_Click(sender As System.Object, e As System.EventArgs) Handles cmd_StartUpload.Click
        Dim lstAngebote As New List(Of AddAngebotsStruct)

        Dim max As Long = Me.lstImportedArtikel.Count
        prg_Status.Maximum = max : prg_Status.Minimum = 0
        ' One service object is created and reused for every batch. The customer number is parsed
        ' with CInt, so non-numeric text throws before any upload.
        Dim obj As New BelleTra.WebService.WebService(3, BelleTra.WebService.WebService.KundenGruppe.Galrivik, CInt(Me.txt_KundenNr.Text))

        For zahl As Integer = 0 To Me.lstImportedArtikel.Count - 1

            Dim objAngebote As New AddAngebotsStruct
            Dim objAng As New AngebotsStruct
            objAng.KdNummer = CInt(Me.txt_KundenNr.Text)
            objAng.KdGruppe = CInt(Me.txt_KundenGruppe.Text)
            ' Quantity, shipping cost and the Besonderheiten text are the same fixed values for
            ' every offer; only the price comes from the article.
            objAng.Menge = 5
            objAng.Preis = Me.lstImportedArtikel(zahl).Preis
            objAng.Versandkosten = 3.9D
            objAng.Besonderheiten = "TEST"
            objAngebote.Angebot = objAng
            objAngebote.Artikel = Me.lstImportedArtikel(zahl)

            lstAngebote.Add(objAngebote)

            ' Sends when the index reaches a multiple of 20 above 0, or at the last article. With
            ' 45 articles, sends happen at index 20 (21 offers), 40 (20 offers) and 44 (4 offers).
            ' The pending list is cleared only when the response code is 0. Otherwise those offers
            ' stay and go out again with the next batch.
            If (zahl Mod 20 = 0 And zahl > 0) Or zahl >= Me.lstImportedArtikel.Count - 1 Then
                Me.lbl_Status.Text = "Datensatz " & (zahl + 1).ToString & " bis " & (zahl + 20).ToString & " von " & max.ToString & " wird hochgeladen."
                prg_Status.Value = zahl
                Application.DoEvents()
                Dim objResponse As ResponseStruct
                objResponse = obj.AddAngebot(lstAngebote)
                If objResponse.Code = 0 Then
                    lstAngebote.Clear()
                End If
            End If
        Next
    End Sub

    Private Sub cmd_TestSuche_Click(sender As System.Object, e As System.EventArgs) Handles cmd_TestSuche.Click
        ' Starts a search of type Angebote against DB_BELLETRA_ANGEBOTE; the search object is not
        ' kept after SucheStarten returns.
        Dim objSuche As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, SuchArt.DB_BELLETRA_ANGEBOTE, False, False)
        objSuche.SucheStarten()

    End Sub

    Private Sub cmd_AddGesuch_Click(sender As System.Object, e As System.EventArgs) Handles cmd_AddGesuch.Click
        ' Show opens frmAddGesuch without blocking, so this form stays usable while it is open.
        Dim form As New frmAddGesuch
        form.Show()

    End Sub
End Class
