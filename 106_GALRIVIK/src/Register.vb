' Popup form that looks up index terms matching a search word in one catalogue service (KNV, VLB,
' Bratavan or KOE) and writes the chosen term into an external text control. A start*Suche method
' stores the word and field in shared fields and runs the matching get*Register method on a new
' thread, handing Me to the service API; results come back through the matching gotResponse*
' handler, which fills grdRegister, sizes the form and places it under TextBoxReference.
' blnSucheAktiv and blnRefresh let typing in txt_Suchwort go on while a lookup runs, replaying the
' edit once the response arrives. Choosing a row copies the term out, rebuilds the article
' filter's search string and closes the form.
Imports GALRIVIK.ExtensionMethods

Public Class Register
    ''' <summary>
    ''' External control that receives the chosen term and under which the form is positioned; it is
    ''' cast to Control everywhere, so it must be set to a Control before any response arrives or a
    ''' term is taken over.
    ''' </summary>
    Private m_TextBoxReference As Object
    Public Property TextBoxReference() As Object

        Get
            Return m_TextBoxReference
        End Get
        Set(ByVal value As Object)
            m_TextBoxReference = value
        End Set
    End Property
    ''' <summary>
    ''' Selects which service RefreshErgebnisse queries; it must be set before typing or
    ''' cmd_MehrAbrufen can start a lookup.
    ''' </summary>
    Public Property RegisterDatenbank() As RegisterDB
        Get
            Return objRegisterDB
        End Get
        Set(ByVal value As RegisterDB)
            objRegisterDB = value
        End Set
    End Property
    ''' <summary>
    ''' Search word shared with the worker thread; each start method writes it before calling Start,
    ''' so the thread reads the new value.
    ''' </summary>
    Private strsuche As String
    Private RegisterFeldKNV As String
    Private RegisterfeldVLB As clsVLBAPI.RegisterSearchArea
    ''' <summary>
    ''' Never reassigned in this class, so KOE lookups started from RefreshErgebnisse pass an empty
    ''' field.
    ''' </summary>
    Private RegisterFeldKOE As String = ""
    Private RegisterfeldBratavan As String = ""
    Private objKNV As clsKNVAPI
    Private objVLB As clsVLBAPI
    Private objBratavan As clsBratavanApi
    Private objRegisterDB As RegisterDB
    ''' <summary>
    ''' Result limit passed to the KNV and Bratavan lookups. The VLB lookup gets no limit. Raised to
    ''' intMaxTreffer by the setting read in New or by cmd_MehrAbrufen.
    ''' </summary>
    Private intAnzahlTreffer As Integer = 50
    Private intMaxTreffer As Integer = 300
    Private KNVDatenbankArray As String()
    Private objUtils As clsUtils = New clsUtils
    Private athread As Threading.Thread
    ''' <summary>
    ''' Set by every text change; a response handler that finds it set clears it and starts one more
    ''' lookup with the current text, so the last edit is always searched.
    ''' </summary>
    Private blnRefresh As Boolean = False
    ''' <summary>
    ''' True from starting a lookup until showRegister runs; while true, RefreshErgebnisse starts
    ''' nothing and only sets blnRefresh.
    ''' </summary>
    Private blnSucheAktiv As Boolean = False
    Private KOEstattBratavan As Boolean
    'Delegates für die Webservices fürs Register
    Public Delegate Sub Delegate_RegisterResponseKNV(resp As KNVWebserviceV2.WSCallResponse)

    ''' <summary>
    ''' Public delegate instances bound to the private response handlers. The handlers touch grid
    ''' and form, so they have to run on the UI thread.
    ''' </summary>
    Public AddRegisterKNV As New Delegate_RegisterResponseKNV(AddressOf gotResponseKNV)

    Public Delegate Sub Delegate_RegisterResponseVLB(ByVal result As Object)

    Public AddRegisterVLB As New Delegate_RegisterResponseVLB(AddressOf gotResponseVLB)
    Public Delegate Sub Delegate_RegisterResponseBratavan(result As LiBraSBiblio.Bratavan.XkatIndex)
    Public AddRegisterBratavan As New Delegate_RegisterResponseBratavan(AddressOf gotResponseBratavan)


    ''' <summary>
    ''' Fixes the KNV databases to query on the UI thread before the worker starts, because
    ''' getKNVDatenbankArray reads settings through ObjectHandler.
    ''' </summary>
    Public Sub startKNVSuche(ByVal SuchString As String, ByVal RegisterArt As String)
        athread = New Threading.Thread(AddressOf getRegisterKNV)
        strsuche = SuchString
        RegisterFeldKNV = RegisterArt
        KNVDatenbankArray = getKNVDatenbankArray()
        blnSucheAktiv = True
        athread.Start()
        Try
            ' Forces the form's window handle to exist even though the form is not shown yet; any
            ' failure is ignored.
            CreateHandle()
        Catch ex As Exception

        End Try


    End Sub
    Public Sub getRegisterKNV()
        objKNV = New clsKNVAPI()
        objKNV.getRegister(strsuche, RegisterFeldKNV, KNVDatenbankArray, Me, intAnzahlTreffer)
    End Sub
    ''' <summary>
    ''' showRegister runs first, so old rows are cleared and blnSucheAktiv is reset even when the
    ''' response is empty and only the info bar message appears.
    ''' </summary>
    Private Sub gotResponseKNV(ByVal resp As KNVWebserviceV2.WSCallResponse)
        showRegister()
        Dim i As Integer
        Dim j As Integer
        Dim sStr As String
        Dim ilong As Long
        With resp
            grdRegister.Columns("weiter").Visible = True
            If Not resp Is Nothing AndAlso Not .Index Is Nothing Then
                ' Each index entry's hit count is the sum over its Anzahl items, e.g. counts 3 and
                ' 4 give one row with 7; ilong is reset after each entry so sums do not carry
                ' over.
                For i = 0 To .Index.Count - 1
                    sStr = ""
                    sStr = .Index(i).Wert
                    'Anzahl Treffer holen
                    For j = 0 To .Index(i).Anzahl.Count - 1
                        ilong += .Index(i).Anzahl(j).Treffer
                    Next j
                    If ilong <> 0 And sStr <> "" Then
                        grdRegister.Rows.Add(sStr, ilong, My.Resources.ausblenden)
                    End If
                    ilong = 0
                Next i

                ' With the widths set in showRegister, the grid becomes 150 + 50 + 40 = 240 and
                ' the form 245; KNV is the only handler that makes the weiter column visible.
                grdRegister.Width = grdRegister.Columns(0).Width + grdRegister.Columns(1).Width + 40
                Me.Width = grdRegister.Width + 5

                'Position des Registers unter Texfeld
                Me.Location = objUtils.getLocationUnderFilter(ObjectHandler.MainForm, CType(TextBoxReference, Control), Me)
            Else
                ObjectHandler.MainForm.InfoLeisteSetzen("Keine Ergebnisse im Register gefunden", HinweisTyp.Vorsicht)
            End If

            ' Replays an edit made while this lookup was running; the new lookup reads the current
            ' txt_Suchwort text, not the word that was searched.
            If blnRefresh Then
                blnRefresh = False
                startKNVSuche(txt_Suchwort.Text, RegisterFeldKNV)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Returns DB_KNV and/or DB_KNVBG depending on which KNV access setting is Aktiv; it is empty
    ''' when the KNV access data is incomplete.
    ''' </summary>
    Private Function getKNVDatenbankArray() As String()
        Dim objarray As New clsBaseCollection

        With ObjectHandler.Grunddaten.KNVZugang
            If .alleDatenVersorgt = True Then
                If .propUseDB_KNV = UseDBArt.Aktiv Then objarray.Add(SuchArt.DB_KNV)
                If .propUseDB_KNVBG = UseDBArt.Aktiv Then objarray.Add(SuchArt.DB_KNVBG)

            End If

        End With

        Return objarray.toArray()
    End Function
    Public Sub getRegisterVLB()
        objVLB = New clsVLBAPI()
        objVLB.getRegister(strsuche, RegisterfeldVLB, Me)
    End Sub
    Public Sub startVLBSuche(ByVal SuchString As String, ByVal RegisterFeld As clsVLBAPI.RegisterSearchArea)
        athread = New Threading.Thread(AddressOf getRegisterVLB)
        strsuche = SuchString
        RegisterfeldVLB = RegisterFeld
        athread.Start()
        blnSucheAktiv = True

        Try
            CreateHandle()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The result is late-bound: it needs a length member and items indexable by "value" and
    ''' "count". Any exception is swallowed, keeping the rows added before it.
    ''' </summary>
    Private Sub gotResponseVLB(ByVal resp As Object)
        Try
            If Not resp Is Nothing Then
                If resp.length > 0 Then
                    Dim sWert As String
                    Dim sAnzahl As String = ""
                    Dim sCount As String = ""
                    Dim objstr As New clsString
                    Dim nMax = CInt(resp.length - 1)
                    Dim i As Integer

                    ' showRegister is only reached for a non-empty result, so with no hits
                    ' blnSucheAktiv stays set and the grid keeps its previous rows.
                    showRegister()
                    Try
                        For i = 0 To nMax
                            sWert = resp(i)("value").ToString

                            sCount = resp(i)("count").ToString

                            ' A row is added only when both term and count are neither empty nor
                            ' "0", e.g. ("Goethe", "12") is kept, ("Goethe", "0") is skipped.
                            If (Not sWert = String.Empty And Not sWert = "0") And (Not sCount = "0" And Not sCount = String.Empty) Then

                                grdRegister.Rows.Add(sWert, sCount)

                            End If
                        Next i

                        grdRegister.Width = grdRegister.Columns(0).Width + grdRegister.Columns(1).Width + 10
                        Me.Width = grdRegister.Width + 5

                        'Position des Registers unter Texfeld
                        Me.Location = objUtils.getLocationUnderFilter(ObjectHandler.MainForm, CType(TextBoxReference, Control), Me)
                    Catch ex As Exception

                    End Try

                End If
            End If

        Catch ex As Exception

        End Try

        ' Runs outside the try blocks, so a queued edit is replayed even when the result could not
        ' be read.
        If blnRefresh Then
            blnRefresh = False
            startVLBSuche(txt_Suchwort.Text, RegisterfeldVLB)
        End If

    End Sub
    ''' <summary>
    ''' The constructor flag selects KOE instead of Bratavan; otherwise both go through the same API
    ''' class and handler.
    ''' </summary>
    Public Sub getRegisterBratavan()
        If KOEstattBratavan Then
            objBratavan = New clsBratavanApi(True)
        Else
            objBratavan = New clsBratavanApi(False)
        End If
        objBratavan.getRegister(strsuche, RegisterfeldBratavan, Me, intAnzahlTreffer)
    End Sub
    Public Sub startBratavanSuche(ByVal SuchString As String, ByVal RegisterFeld As String, ByVal KOEistBratavan As Boolean)
        KOEstattBratavan = KOEistBratavan
        athread = New Threading.Thread(AddressOf getRegisterBratavan)
        strsuche = SuchString
        RegisterfeldBratavan = RegisterFeld

        athread.Start()
        blnSucheAktiv = True
        Try
            CreateHandle()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Empty or missing data leaves the grid and blnSucheAktiv untouched, as in the VLB handler.
    ''' </summary>
    Private Sub gotResponseBratavan(ByVal resp As LiBraSBiblio.Bratavan.XkatIndex)
        If Not resp Is Nothing Then
            If resp.Data.Count > 0 Then
                Dim sWert As String
                Dim sAnzahl As String = ""
                Dim sCount As String = ""
                Dim objstr As New clsString
                Dim nMax As Integer = 0
                Dim i As Integer

                showRegister()
                Try

                    nMax = resp.Data.Count - 1
                    For i = 0 To nMax
                        ' Each entry has its own try, so one unreadable entry drops only its row.
                        Try
                            sWert = resp.Data(i).Key

                            If Not resp.Data(i).Value Is Nothing Then
                                If resp.Data(i).Value <> "" Then
                                    ' For WG the entry's Value is appended after a space, e.g. Key
                                    ' "ABC" and Value "X" show as "ABC X"; BegriffUebernehmen
                                    ' splits at the first space to get "ABC" back.
                                    If RegisterfeldBratavan = "WG" Then
                                        sWert = sWert + " " + resp.Data(i).Value
                                    End If
                                End If
                            End If
                            sAnzahl = resp.Data(i).Count


                            If (Not sWert = String.Empty And Not sWert = "0") And (Not sAnzahl = "0" And Not sAnzahl = String.Empty) Then

                                grdRegister.Rows.Add(sWert, sAnzahl)

                            End If

                        Catch ex As Exception

                        End Try


                    Next i

                    grdRegister.Width = grdRegister.Columns(0).Width + grdRegister.Columns(1).Width + 10
                    Me.Width = grdRegister.Width + 5

                    'Position des Registers unter Texfeld
                    Me.Location = objUtils.getLocationUnderFilter(ObjectHandler.MainForm, CType(TextBoxReference, Control), Me)

                Catch ex As Exception

                End Try
            End If

        End If

        If blnRefresh Then
            blnRefresh = False
            startBratavanSuche(txt_Suchwort.Text, RegisterfeldBratavan, KOEstattBratavan)
        End If

    End Sub

    Private Sub grdRegister_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdRegister.KeyDown
        If e.KeyCode = Keys.Enter Then
            BegriffUebernehmen()
        End If
    End Sub

    ''' <summary>
    ''' The Bratavan field is checked before the KNV field, and the branch decides how the cell text
    ''' is changed before it is copied.
    ''' </summary>
    Private Sub BegriffUebernehmen()
        Try
            If grdRegister.CurrentRow.Cells(0).Value.ToString <> "" Then
                'Sonderbehandlung Bratavan: Entferne Ortsangabe
                If RegisterfeldBratavan = "WG" Then
                    CType(TextBoxReference, Control).Text = grdRegister.CurrentRow.Cells(0).Value.ToString.Split(" "c)(0)
                ElseIf RegisterfeldBratavan = "SK" Then
                    CType(TextBoxReference, Control).Text = grdRegister.CurrentRow.Cells(0).Value.ToString
                ElseIf RegisterFeldKNV = "Schlagwort" Then
                    CType(TextBoxReference, Control).Text = grdRegister.CurrentRow.Cells(0).Value.ToString + "\"
                Else
                    If ObjectHandler.Grunddaten.Allgemein.VolltextsucheWennKeineTreffer Then
                        ' With this setting, commas are removed, e.g. "Mann, Thomas" becomes "Mann
                        ' Thomas".
                        CType(TextBoxReference, Control).Text = Replace(grdRegister.CurrentRow.Cells(0).Value.ToString, ",", "")
                    Else
                        CType(TextBoxReference, Control).Text = grdRegister.CurrentRow.Cells(0).Value.ToString
                    End If

                End If

            End If
        Catch ex As Exception

        End Try

        'Wert ins Suchfeld übernehmen
        CType(TextBoxReference, Control).Update()
        ' Even when taking over fails, for example with no current row, the swallowed exception
        ' still leads to focusing, rebuilding the search string and closing.
        If Not CType(TextBoxReference, Control).Focused Then
            CType(TextBoxReference, Control).Focus()
        End If

        'Suchstring basteln
        ObjectHandler.propArtikel_Filter.suchString.StichwortBasteln()
        'Dann Fenster Schließen
        Close()
    End Sub
    ''' <summary>
    ''' Handles both controls; ContainsFocus keeps the form open while focus moves between the text
    ''' box and the grid, and closes it once focus leaves the form.
    ''' </summary>
    Private Sub RegisterLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Suchwort.LostFocus, grdRegister.LostFocus


        If Me.ContainsFocus = False Then
            Close()
        End If

    End Sub

    Private Sub Register_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txt_Suchwort.Focus()
        ' Puts the caret after the preset word so typing extends it.
        txt_Suchwort.SelectionStart = txt_Suchwort.Text.Length

    End Sub


    Public Sub New(ByVal Suchwort As String)


        InitializeComponent()

        ' Makes the first lookup fetch intMaxTreffer results instead of 50.
        If ObjectHandler.Grunddaten.Allgemein.RegisterImmerAlleAbrufen Then
            intAnzahlTreffer = intMaxTreffer
        End If
        ' When this changes the text, TextChanged fires, so RefreshErgebnisse runs before the
        ' caller can set RegisterDatenbank or TextBoxReference.
        txt_Suchwort.Text = Suchwort

    End Sub

    Private Sub txt_Suchwort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Suchwort.TextChanged
        RefreshErgebnisse(sender)


    End Sub


    ''' <summary>
    ''' The sender must be a TextBox because its text is read through DirectCast. blnRefresh is set
    ''' even when a lookup was started here, so each started lookup is followed by one more with the
    ''' then current text.
    ''' </summary>
    Private Sub RefreshErgebnisse(ByVal sender As Object)
        If blnSucheAktiv = False Then


            Select Case RegisterDatenbank
                Case RegisterDB.KNV
                    startKNVSuche(DirectCast(sender, TextBox).Text, RegisterFeldKNV)
                Case RegisterDB.KOE
                    startBratavanSuche(DirectCast(sender, TextBox).Text, RegisterFeldKOE, True)
                Case RegisterDB.Bratavan
                    startBratavanSuche(DirectCast(sender, TextBox).Text, RegisterfeldBratavan, False)
                Case RegisterDB.VLB
                    startVLBSuche(DirectCast(sender, TextBox).Text, RegisterfeldVLB)
                ' No lookup is started for Umbreit, but blnRefresh is still set.
                Case RegisterDB.Umbreit
            End Select
        End If
        blnRefresh = True

    End Sub


    ''' <summary>
    ''' Called by the response handlers on the UI thread; it ends the active state so the next edit
    ''' can start a lookup. It also fixes the column widths that the handlers use to size the form.
    ''' </summary>
    Private Sub showRegister()
        blnSucheAktiv = False
        Me.Show()

        grdRegister.Rows.Clear()
        grdRegister.Columns(0).Width = 150
        grdRegister.Columns(1).Width = 50

        txt_Suchwort.Focus()


    End Sub

    Private Sub grdRegister_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdRegister.CellMouseDoubleClick
        ' Row index -1 is the header row, so header double-clicks are ignored.
        If e.RowIndex > -1 Then
            If e.ColumnIndex = grdRegister.Columns("weiter").Index Then
                ' Writing the term into the search box raises TextChanged, which searches again
                ' for that term; this drills down instead of taking the term over.
                txt_Suchwort.Text = grdRegister.Rows(e.RowIndex).Cells(0).Value
                txt_Suchwort.Update()
            ElseIf e.ColumnIndex = grdRegister.Columns("Bezeichnung").Index Then


                BegriffUebernehmen()
            End If


        End If

    End Sub

    Private Sub txt_Suchwort_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Suchwort.KeyUp

        If e.KeyCode = Keys.Enter Then
            BegriffUebernehmen()
        End If
    End Sub

    Private Sub cmd_MehrAbrufen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_MehrAbrufen.Click
        ' Raises the limit for this form's later lookups too, not only for the reload.
        intAnzahlTreffer = intMaxTreffer
        'Ergebnisse neu laden
        RefreshErgebnisse(txt_Suchwort)
    End Sub
End Class
