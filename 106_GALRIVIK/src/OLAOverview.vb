''' <summary>
''' A Windows Forms dialog that shows one article's master data and stock, then queries four
''' supplier sources in the background for availability and discount, and lets the user put one
''' supplier's result into the basket. The constructor only stores the article. Load fills the
''' static fields. The caller must call StartOLA separately to launch the queries. Each get...
''' method runs on its own thread, stores its result in a shared field, then uses Invoke with a
''' matching delegate so the set... method fills that supplier's boxes on the UI thread. Every
''' set... ends in highlightRabatt, which re-ranks whatever discounts have arrived so far.
''' </summary>
Public Class OLAOverview
    Private myArtikel As clsBaseArtikel
    Private blnInstantCheck As Boolean
    Private lstArtikelResults As List(Of clsBaseArtikel)
    ''' <summary>
    ''' Used only by cmd_Bestellen to add the chosen supplier result to the basket.
    ''' </summary>
    Private objUtil As New clsUtils

    Public Property ArtikelResultList() As List(Of clsBaseArtikel)
        Get
            Return lstArtikelResults
        End Get
        Set(value As List(Of clsBaseArtikel))
            lstArtikelResults = value
        End Set
    End Property

    ''' <summary>
    ''' Only the article is kept here, and no query starts. StartOLA must be called after
    ''' construction, and the article must be set before Load, because DatenBesetzen dereferences
    ''' myArtikel without a null check.
    ''' </summary>
    Public Sub New(ByVal artikel As clsBaseArtikel, ByVal instantCheck As Boolean)
        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myArtikel = artikel
    End Sub


    Private Sub OLAOverview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DatenBesetzen()
    End Sub

    ''' <summary>
    ''' Each call starts a fresh set of threads, and they overwrite the same result fields, so
    ''' calling this twice repeats every query.
    ''' </summary>
    Public Sub StartOLA()
        DatenAbrufen()
    End Sub

    Private Sub DatenBesetzen()
        Me.txt_ISBN.Text = Me.myArtikel.ISBN
        Me.txt_Matchcode.Text = Me.myArtikel.Titel
        Me.txt_Untertitel.Text = Me.myArtikel.Untertitel
        ' The gross price is formatted with two decimals, so 12.5 shows as 12.50, using the
        ' current culture's separator. Any exception here leaves the box unchanged so the other
        ' fields are still filled.
        Try
            Me.txt_Preis.Text = Format(Me.myArtikel.Preise(0).VKBrutto, "0.00")
        Catch ex As Exception

        End Try

        Me.txt_Waehrung.Text = Me.myArtikel.Preise(0).WKZ
        Me.txt_Warengruppe.Text = Me.myArtikel.Warengruppe
        Me.txt_EAN.Text = Me.myArtikel.EAN
        If Not myArtikel.Image Is Nothing Then
            Me.pic_Cover.Image = myArtikel.Image
            Me.pic_Cover.SizeMode = PictureBoxSizeMode.Zoom
        End If

        ' White text on the four discount buttons; highlightRabatt later sets their images and
        ' tooltips.
        Me.cmd_KOE_Rabatt.ForeColor = Color.White
        Me.cmd_KNV_Rabatt.ForeColor = Color.White
        Me.cmd_Umbreit_rabatt.ForeColor = Color.White
        Me.cmd_Bratavan_Rabatt.ForeColor = Color.White

        'Bestand setzen
        LagerbestandWWSEintragen()

    End Sub

    ''' <summary>
    ''' Builds a stack of label-like text boxes in flow_LagerbestandWWS. The warehouse entry comes
    ''' first, then one block per branch entry.
    ''' </summary>
    Private Sub LagerbestandWWSEintragen()
        Dim myArray() As String
        ' MengeAufLager is read as slash-separated parts, stock first and ordered second, so
        ' "5/2/0" becomes "Lager=5 Bestellt=2". An empty value or "-/-/-" adds nothing. Any other
        ' value needs at least one slash, because myArray(1) is read outside a Try.
        If Not myArtikel.MengeAufLager = "" And Not myArtikel.MengeAufLager = "-/-/-" Then

            myArray = Split(myArtikel.MengeAufLager, "/")
            flow_LagerbestandWWS.Controls.Add(getDetaillTextBox("WWS", FontStyle.Bold))
            flow_LagerbestandWWS.Controls.Add(getDetaillTextBox("Lager=" & myArray(0) & " Bestellt=" & myArray(1), FontStyle.Regular))

        End If

        If myArtikel.Filialbestände.Count > 0 Then
            For i As Integer = 0 To myArtikel.Filialbestände.Count - 1
                If Not myArtikel.Filialbestände(i) Is Nothing Then
                    ' Each branch entry is split at "meldet :". The part before it becomes a bold
                    ' heading and the trimmed rest becomes a regular line, preceded by a blank
                    ' spacer box. If the marker is missing, index 1 throws inside the Try after
                    ' the spacer and heading were already added, so only the detail line is lost.
                    Dim myTempArray() As String = Split(myArtikel.Filialbestände(i), "meldet :")
                    Try
                        flow_LagerbestandWWS.Controls.Add(getDetaillTextBox("", FontStyle.Regular))
                        flow_LagerbestandWWS.Controls.Add(getDetaillTextBox(myTempArray(0), FontStyle.Bold))
                        flow_LagerbestandWWS.Controls.Add(getDetaillTextBox(Trim(myTempArray(1)), FontStyle.Regular))
                    Catch ex As Exception

                    End Try

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Read-only, borderless, white boxes with shortcuts disabled, so they look like labels but the
    ''' text can still be selected. Each box is 30 pixels narrower than the panel and has no margin,
    ''' so the boxes stack tightly.
    ''' </summary>
    Private Function getDetaillTextBox(ByVal strText As String, Optional ByVal StyleOfFont As FontStyle = FontStyle.Regular) As TextBox
        Dim txt As New TextBox

        txt.ScrollBars = ScrollBars.None
        txt.ShortcutsEnabled = False
        txt.ReadOnly = True
        txt.Text = strText
        txt.Font = New Font("Arial", 9, StyleOfFont)
        txt.Width = flow_LagerbestandWWS.Width - 30
        txt.BackColor = Color.White
        txt.BorderStyle = BorderStyle.None
        txt.Margin = New Padding(0)

        Return txt
    End Function

    ''' <summary>
    ''' Three sources start only when their settings allow it. The KOE query also starts whenever
    ''' FTPOLA is set, even if its online flag is off. The getUmbreitDaten thread always starts
    ''' because it checks its own setting inside and still runs the quick availability query. No
    ''' thread is joined, and reusing thrOsummary does not affect threads already started.
    ''' </summary>
    Private Sub DatenAbrufen()
        Dim thrOla, thrOsummary As System.Threading.Thread
        If ObjectHandler.Grunddaten.BratavanZugang.propOnlineBenutzen = True And ObjectHandler.Grunddaten.BratavanZugang.alleDatenVersorgt Then
            thrOsummary = New System.Threading.Thread(AddressOf getBratavanDaten)
            thrOsummary.Start()
        End If



        If ObjectHandler.Grunddaten.KNVZugang.propOnlineBenutzen = True And ObjectHandler.Grunddaten.KNVZugang.alleDatenVersorgt Then
            thrOsummary = New System.Threading.Thread(AddressOf getKNVDaten)
            thrOsummary.Start()
        End If


        If (ObjectHandler.Grunddaten.KOEZugang.propOnlineBenutzen = True And ObjectHandler.Grunddaten.KOEZugang.alleDatenVersorgt) Or ObjectHandler.Grunddaten.KOEZugang.FTPOLA Then
            thrOsummary = New System.Threading.Thread(AddressOf getKOEDaten)
            thrOsummary.Start()
        End If

        thrOla = New System.Threading.Thread(AddressOf getUmbreitDaten)
        thrOla.Start()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread. The result lands in objKOEArtikel either through the FTP route or
    ''' through the API call.
    ''' </summary>
    Private Sub getKOEDaten()
        Dim oApi As New clsBratavanApi(True)
        oApi.curDB = SuchArt.DB_KOE

        If Not myArtikel Is Nothing Then

            If ObjectHandler.Grunddaten.KOEZugang.FTPOLA Then
                Dim oKOE As New clsKOEOLA
                ' A clone is used so myArtikel stays untouched. Availability, discount and
                ' delivery fields are cleared so that only what KOE_OLA writes back remains,
                ' instead of values inherited from the original.
                objKOEArtikel = CType(myArtikel.Clone, clsBaseArtikel)
                objKOEArtikel.Meldenummer = ""
                objKOEArtikel.MeldeText = ""
                objKOEArtikel.Lieferbarkeitsdatum = ""
                objKOEArtikel.MengeLieferbar = ""
                objKOEArtikel.Rabatt.clearCollection()
                objKOEArtikel.RabattStaffel.clearCollection()
                objKOEArtikel.Lieferbar = False
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "OLA Via FTP gestartet")
                oKOE.KOE_OLA(objKOEArtikel)
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "OLA via FTP beendet")
            Else
                ' Without FTP, the Bratavan API is used with curDB set to the Könemann database.
                objKOEArtikel = oApi.getArtikelViaISBN(myArtikel)
            End If
        End If
        Try
            ' Invoke runs setKOEDaten synchronously on the UI thread. If the form is already
            ' closed or disposed, Invoke throws, and the message is logged instead of crashing the
            ' worker.
            Me.Invoke(objSetKOEDaten)
        Catch exa As Exception
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "OLA Fehler: " & exa.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A non-empty Meldenummer means not available. The box then shows "nein", the quantity with
    ''' "0" as fallback and the report text. With no report number it shows "ja" and the quantity.
    ''' The delivery time is always "n.v." on this route.
    ''' </summary>
    Private Sub setKOEDaten()
        If Not myArtikel Is Nothing Then

            If Not objKOEArtikel Is Nothing Then

                ' Tags the result with its ordering route; cmd_Bestellen passes this same object
                ' on when the order button is clicked.
                If objKOEArtikel.Verlagsbestellung Then
                    objKOEArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
                Else
                    objKOEArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann
                End If
                If Not objKOEArtikel.Meldenummer = "" Then
                    Me.txt_KOE_Verfuegbar.Text = "nein"
                    Me.txt_KOE_Menge.Text = clsBaseFunctions.nz(objKOEArtikel.MengeLieferbar, "0")
                    Me.txt_KOE_Meldenummer.Text = clsBaseFunctions.nz(objKOEArtikel.MeldeText, "n.v.")
                Else
                    Me.txt_KOE_Menge.Text = clsBaseFunctions.nz(objKOEArtikel.MengeLieferbar, "n.v.")
                    Me.txt_KOE_Verfuegbar.Text = "ja"
                    Me.txt_KOE_Meldenummer.Text = " - "
                End If

            Else
                Me.txt_KOE_Verfuegbar.Text = "n.v."
                Me.txt_KOE_Menge.Text = "n.v."
                Me.txt_KOE_Meldenummer.Text = "n.v."
            End If

        End If
        Me.txt_KOE_Lieferzeit.Text = "n.v."

        If Not objKOEArtikel Is Nothing Then
            Me.cmd_Bestellen_KOE.Visible = True
        End If

        ' Pending window messages are processed before the discounts are re-ranked, so the filled
        ' boxes can repaint first.
        Windows.Forms.Application.DoEvents()
        highlightRabatt()
    End Sub

    ''' <summary>
    ''' Two separate calls: getArtikelViaISBN supplies the article data, including discounts, for
    ''' objKNVArtikel, and StartQuickOla supplies the availability response read by setKNVDaten.
    ''' </summary>
    Private Sub getKNVDaten()
        Dim objKNV As New clsKNVAPI

        If Not myArtikel Is Nothing Then
            objKNVArtikel = objKNV.getArtikelViaISBN(myArtikel)

            If Not objKNVArtikel Is Nothing Then
                objKNVArtikel.BestellenBei = BestellenBeiBarsortiment.KNV
            End If
            If myArtikel.EAN <> "" Then
                objKNVOLA = objKNV.StartQuickOla(myArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
            Else
                objKNVOLA = objKNV.StartQuickOla(myArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
            End If

        End If

        ' Unlike the KOE path, an Invoke failure here is swallowed without logging.
        Try
            Me.Invoke(objSetKNVDaten)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only the first OLAResponseRecord is read. Example: Lieferbaremenge 0 and Meldenummer 12 give
    ''' Verfuegbar "nein", Menge "n.v." and "12 " plus the report text. Lieferbaremenge 4 gives "ja"
    ''' and "4". The second block rewrites the report number in the same way for the zero case.
    ''' </summary>
    Private Sub setKNVDaten()
        Dim objKNV As New clsKNVAPI

        If Not myArtikel Is Nothing Then
            If Not objKNVOLA Is Nothing Then
                If CDec(objKNVOLA.OLAResponseRecord(0).Lieferbaremenge) = 0 Then
                    Me.txt_KNV_Verfuegbar.Text = "nein"
                    If CDec(objKNVOLA.OLAResponseRecord(0).Meldenummer) > 0 Then
                        Try
                            ' If appending Meldetext fails, the box falls back to the bare report
                            ' number.
                            Me.txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString() & " " & objKNVOLA.OLAResponseRecord(0).Meldetext
                        Catch ex As Exception
                            Me.txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString()
                        End Try

                    Else
                        Me.txt_KNV_Meldenummer.Text = "n.v."
                    End If

                Else
                    Me.txt_KNV_Verfuegbar.Text = "ja"
                End If

                If CDec(objKNVOLA.OLAResponseRecord(0).Lieferbaremenge) > 0 Then
                    Me.txt_KNV_Menge.Text = objKNVOLA.OLAResponseRecord(0).Lieferbaremenge.ToString()
                Else
                    Me.txt_KNV_Menge.Text = "n.v."
                    If CDec(objKNVOLA.OLAResponseRecord(0).Meldenummer) > 0 Then
                        Try
                            Me.txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString() & " " & objKNVOLA.OLAResponseRecord(0).Meldetext
                        Catch ex As Exception
                            Me.txt_KNV_Meldenummer.Text = objKNVOLA.OLAResponseRecord(0).Meldenummer.ToString()
                        End Try

                    Else
                        Me.txt_KNV_Meldenummer.Text = "n.v."
                    End If

                End If
                If Not objKNVOLA.OLAResponseRecord(0).LieferfristVon Is Nothing Then
                    Me.txt_KNV_Lieferzeit.Text = objKNVOLA.OLAResponseRecord(0).LieferfristVon
                Else
                    Me.txt_KNV_Lieferzeit.Text = "n.v."

                End If

                ' The order button appears as soon as an availability response exists, even
                ' without an article result. The check below also shows it when only the article
                ' lookup succeeded.
                Me.cmd_Bestellen_KNV.Visible = True

            Else
                Me.txt_KNV_Verfuegbar.Text = "n.v."
                Me.txt_KNV_Menge.Text = "n.v."
                Me.txt_KNV_Meldenummer.Text = "n.v."
                Me.txt_KNV_Lieferzeit.Text = "n.v."
            End If



        End If
        If Not objKNVArtikel Is Nothing Then
            Me.cmd_Bestellen_KNV.Visible = True
        End If

        Windows.Forms.Application.DoEvents()
        highlightRabatt()
    End Sub

    ''' <summary>
    ''' The article lookup honours the supplier settings, but the quick query always runs,
    ''' preferring EAN over ISBN. If both are empty, strUmbreitMenge keeps its previous value, which
    ''' starts as an empty string.
    ''' </summary>
    Private Sub getUmbreitDaten()
        Dim objUmb As New clsUmbreitAPI
        If ObjectHandler.Grunddaten.UmbreitZugang.propOnlineBenutzen = True And ObjectHandler.Grunddaten.UmbreitZugang.alleDatenVersorgt Then
            objUmbreitArtikel = objUmb.getArtikelViaISBN(myArtikel)
        Else
            objUmbreitArtikel = Nothing
        End If

        If Not objUmbreitArtikel Is Nothing Then
            objUmbreitArtikel.BestellenBei = BestellenBeiBarsortiment.Umbreit
        End If

        If Not myArtikel Is Nothing Then
            If myArtikel.EAN <> "" Then

                strUmbreitMenge = objUmb.StartQuickOla(myArtikel.EAN, "99")
            ElseIf myArtikel.ISBN <> "" Then

                strUmbreitMenge = objUmb.StartQuickOla(myArtikel.ISBN, "99")
            End If

        End If
        Try
            Me.Invoke(objSetUmbreitDaten)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' "n.v." is stripped and nz supplies 0 as fallback before CInt. So "n.v." ranks as 0 and shows
    ''' "nein", while "7" shows "ja". When the item is not available, a delivery date is shown only
    ''' if the article lookup returned a non-empty MengeLieferbar.
    ''' </summary>
    Private Sub setUmbreitDaten()
        If Not myArtikel Is Nothing Then
            Me.txt_Umbreit_Menge.Text = strUmbreitMenge

            If CInt(clsBaseFunctions.nz(Me.txt_Umbreit_Menge.Text.Replace("n.v.", ""), 0)) > 0 Then
                Me.txt_Umbreit_Verfuegbar.Text = "ja"
                Me.txt_Umbreit_Lieferzeit.Text = "n.v."
            Else
                Me.txt_Umbreit_Verfuegbar.Text = "nein"
                If Not objUmbreitArtikel Is Nothing Then
                    If Not objUmbreitArtikel.MengeLieferbar = "" Then
                        Me.txt_Umbreit_Lieferzeit.Text = clsBaseFunctions.nz(objUmbreitArtikel.Lieferbarkeitsdatum, "n.v.")

                    End If
                End If

            End If

        End If
        If Not objUmbreitArtikel Is Nothing Then
            Me.cmd_Bestellen_Umbreit.Visible = True
        End If

        Windows.Forms.Application.DoEvents()
        highlightRabatt()
    End Sub

    ''' <summary>
    ''' Constructed with False, whereas getKOEDaten passes True and sets curDB. The lookup result
    ''' goes straight into objBratavanArtikel.
    ''' </summary>
    Private Sub getBratavanDaten()
        Dim objBratavan As New clsBratavanApi(False)

        objBratavanArtikel = objBratavan.getArtikelViaISBN(myArtikel)

        Try
            Me.Invoke(objSetBratavanDaten)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The Lieferbar flag alone decides "ja" or "nein". Every missing text field falls back to
    ''' "n.v.", and so do all fields when no result came back.
    ''' </summary>
    Private Sub setBratavanDaten()
        If Not objBratavanArtikel Is Nothing Then
            If objBratavanArtikel.Verlagsbestellung Then
                objBratavanArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan
            Else
                objBratavanArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan
            End If

            If objBratavanArtikel.Lieferbar Then
                Me.txt_Bratavan_Verfuegbar.Text = "ja"
            Else
                Me.txt_Bratavan_Verfuegbar.Text = "nein"
            End If
            Me.txt_Bratavan_Menge.Text = clsBaseFunctions.nz(objBratavanArtikel.MengeLieferbar, "n.v.")
            Me.txt_Bratavan_Meldenummer.Text = clsBaseFunctions.nz(objBratavanArtikel.MeldeText, "n.v.")
            Me.txt_Bratavan_Lieferzeit.Text = clsBaseFunctions.nz(objBratavanArtikel.Lieferbarkeitsdatum, "n.v.")
        Else
            Me.txt_Bratavan_Verfuegbar.Text = "n.v."
            Me.txt_Bratavan_Menge.Text = "n.v."
            Me.txt_Bratavan_Meldenummer.Text = "n.v."
            Me.txt_Bratavan_Lieferzeit.Text = "n.v."
        End If

        If Not objBratavanArtikel Is Nothing Then
            Me.cmd_Bestellen_Bratavan.Visible = True
        End If
        Windows.Forms.Application.DoEvents()
        highlightRabatt()
    End Sub

    ''' <summary>
    ''' This runs after each source finishes, so it ranks only the results present so far. On Error
    ''' Resume Next skips any failing statement, such as an empty discount list, a missing
    ''' dictionary key or an unparsable value, and the rest of the method continues.
    ''' </summary>
    Private Sub highlightRabatt()
        Dim dicRab As New Dictionary(Of String, Double)
        Dim highestKey As String
        'Rabatte extra betrachten, da nicht alle Kataloge mit jedem arbeiten

        On Error Resume Next
        ' A source counts only when its first RabattStaffel entry is 1. The dot in its first
        ' Rabatt entry is replaced by a comma before the Double conversion, so "12.5" becomes
        ' "12,5", which reads as 12.5 under a comma-decimal culture.
        If Not objKOEArtikel Is Nothing Then
            If CDbl(objKOEArtikel.RabattStaffel.Item(0)) = 1 Then
                dicRab.Add("KOE", Replace(objKOEArtikel.Rabatt.Item(0), ".", ","))
            End If
        End If

        If Not objKNVArtikel Is Nothing Then
            If CDbl(objKNVArtikel.RabattStaffel.Item(0)) = 1 Then
                dicRab.Add("KNV", Replace(objKNVArtikel.Rabatt.Item(0), ".", ","))
            End If
        End If
        If Not objUmbreitArtikel Is Nothing Then
            If CDbl(objUmbreitArtikel.RabattStaffel.Item(0)) = 1 Then
                dicRab.Add("UMBREIT", Replace(objUmbreitArtikel.Rabatt.Item(0), ".", ","))
            End If
        End If

        If Not objBratavanArtikel Is Nothing Then
            If CDbl(objBratavanArtikel.RabattStaffel.Item(0)) = 1 Then
                dicRab.Add("BRATAVAN", Replace(objBratavanArtikel.Rabatt.Item(0), ".", ","))
            End If
        End If

        'Gelöschte eigenschaften
        Me.cmd_KOE_Rabatt.Image = Nothing
        ' All four check images are cleared before the new ranking, so a mark from an earlier call
        ' does not survive a newer, higher discount.
        Me.cmd_Bratavan_Rabatt.Image = Nothing
        Me.cmd_Umbreit_rabatt.Image = Nothing
        Me.cmd_KNV_Rabatt.Image = Nothing

        'finde Eintrage mit höchstem Rabatt
        Dim sortedDict = (From entry In dicRab
                      Order By entry.Value Descending
                      Select entry).ToDictionary(Function(pair) pair.Key, Function(pair) pair.Value)

        ' Sorting by value descending puts the highest discount first. For example, KNV 30 and KOE
        ' 35 give highestKey "KOE". With an empty dictionary, First throws, the statement is
        ' skipped and highestKey stays Nothing, so no mark is set below.
        Dim firstEntry = sortedDict.First
        highestKey = firstEntry.Key

        ' A source missing from the dictionary makes its lookup throw, so only sources with a
        ' discount get a tooltip.
        Me.ToolTip1.SetToolTip(Me.cmd_KOE_Rabatt, "Rabatt: " & (sortedDict("KOE")) & "%")
        Me.ToolTip1.SetToolTip(Me.cmd_Bratavan_Rabatt, "Rabatt: " & (sortedDict("BRATAVAN")) & "%")
        Me.ToolTip1.SetToolTip(Me.cmd_Umbreit_rabatt, "Rabatt: " & (sortedDict("UMBREIT")) & "%")
        Me.ToolTip1.SetToolTip(Me.cmd_KNV_Rabatt, "Rabatt: " & (sortedDict("KNV")) & "%")


        ' Marks the single top-ranked source; the comparisons below add marks for ties.
        Select Case highestKey
            Case "KOE"
                Me.cmd_KOE_Rabatt.Image = My.Resources.check
            Case "BRATAVAN"
                Me.cmd_Bratavan_Rabatt.Image = My.Resources.check
            Case "UMBREIT"
                Me.cmd_Umbreit_rabatt.Image = My.Resources.check
            Case "KNV"
                Me.cmd_KNV_Rabatt.Image = My.Resources.check
        End Select

        'Wenn Rabatt identisch, ein Hacken dahinter machen
        If dicRab("KOE") = dicRab.Item(highestKey) Then
            ' If the key is missing, the error in the If condition makes Resume Next continue
            ' inside the Then branch. Err.Number is then non-zero, so no mark is set. A discount
            ' equal to the top one gets the check image, and a lower one gets the Loeschen image.
            If Err.Number = 0 Then

                Me.cmd_KOE_Rabatt.Image = My.Resources.check
            End If
        Else
            Me.cmd_KOE_Rabatt.Image = My.Resources.Loeschen
        End If

        ' Clearing Err after each source keeps one source's failure from blocking the next
        ' source's mark.
        Err.Clear()

        If dicRab("KNV") = dicRab.Item(highestKey) Then
            If Err.Number = 0 Then
                Me.cmd_KNV_Rabatt.Image = My.Resources.check
            End If

            Err.Clear()
        Else
            Me.cmd_KNV_Rabatt.Image = My.Resources.Loeschen
        End If

        Err.Clear()

        If dicRab("UMBREIT") = dicRab.Item(highestKey) Then
            If Err.Number = 0 Then
                Me.cmd_Umbreit_rabatt.Image = My.Resources.check
            End If

        Else
            Me.cmd_Umbreit_rabatt.Image = My.Resources.Loeschen
        End If

        Err.Clear()

        If dicRab("BRATAVAN") = dicRab.Item(highestKey) Then
            If Err.Number = 0 Then
                Me.cmd_Bratavan_Rabatt.Image = My.Resources.check
            End If
        Else
            Me.cmd_Bratavan_Rabatt.Image = My.Resources.Loeschen
        End If
        Err.Clear()

    End Sub

    ''' <summary>
    ''' One handler serves all four order buttons and dispatches on the control name. Each button
    ''' becomes visible only when its result object exists, and it passes that supplier-specific
    ''' copy, with BestellenBei set, to checkAddWarenkorb.
    ''' </summary>
    Private Sub cmd_Bestellen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Bestellen_Umbreit.Click, cmd_Bestellen_KOE.Click, cmd_Bestellen_KNV.Click, cmd_Bestellen_Bratavan.Click
        Select Case CType(sender, Button).Name
            Case Me.cmd_Bestellen_KNV.Name
                objUtil.checkAddWarenkorb(objKNVArtikel)
            Case Me.cmd_Bestellen_KOE.Name
                objUtil.checkAddWarenkorb(objKOEArtikel)

            Case Me.cmd_Bestellen_Bratavan.Name
                objUtil.checkAddWarenkorb(objBratavanArtikel)

            Case Me.cmd_Bestellen_Umbreit.Name
                objUtil.checkAddWarenkorb(objUmbreitArtikel)
        End Select

    End Sub

    ''' <summary>
    ''' Each field is written by its get... thread before the Invoke call and read afterwards on the
    ''' UI thread by set..., highlightRabatt and cmd_Bestellen.
    ''' </summary>
    Private objKOEArtikel, objKNVArtikel, objUmbreitArtikel, objBratavanArtikel As clsBaseArtikel
    Private objKNVOLA As KNVWebserviceV2.OLAResponseType
    Private strUmbreitMenge As String = ""
    ''' <summary>
    ''' Delegate instances are created once per form and handed to Invoke by the worker threads.
    ''' </summary>
    Private objSetBratavanDaten As New BratavanDownloader(AddressOf setBratavanDaten)
    Private objSetUmbreitDaten As New UmbreitDownloader(AddressOf setUmbreitDaten)
    Private objSetKOEDaten As New KoeDownloader(AddressOf setKOEDaten)
    Private objSetKNVDaten As New KNVDownloader(AddressOf setKNVDaten)

    ''' <summary>
    ''' Parameterless delegate types matching the set... methods, so they can be marshalled with
    ''' Control.Invoke.
    ''' </summary>
    Private Delegate Sub BratavanDownloader()
    Private Delegate Sub UmbreitDownloader()
    Private Delegate Sub KoeDownloader()
    Private Delegate Sub KNVDownloader()


End Class
