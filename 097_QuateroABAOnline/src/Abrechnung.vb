' Closes out a work order on one form: the user signs with the mouse on an in-memory bitmap, sees
' material, labour, surcharge, VAT and invoice totals, edits the performed-work text, releases the
' order and can turn it into an invoice. The constructor fixes the call order: it stores the order
' number, appointment number and fitter number, prepares the signature bitmap, fills the totals,
' then loads the order data into m_clsDaten. The edit, release and invoice handlers all work on
' the keys the constructor stored. Each total edit ends in WerteRechnen, which rebuilds net, VAT
' and gross from the three input boxes.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.RegieDaten

Public Class Abrechnung


    Private Sub Unterschrift_Init()
        ' The bitmap is sized to the control, so every mouse position inside the box maps to a
        ' pixel, and the box holds only drawn strokes.
        picUnterschrift.Image = New Bitmap(picUnterschrift.Width, picUnterschrift.Height, Imaging.PixelFormat.Format24bppRgb)
        Dim myGraphics As Graphics = Graphics.FromImage(picUnterschrift.Image)
        ' Starts from white so the saved JPEG has a white background instead of the bitmap's
        ' default black.
        myGraphics.Clear(Color.White)
    End Sub

    ''' <summary>
    ''' Drawing state shared by the three mouse handlers: down marks a held left button, lastpoint
    ''' and uselastpoint let each move join up with the previous point.
    ''' </summary>
    Dim down As Boolean = False
    Dim lastpoint As Point
    Dim uselastpoint As Boolean = False

    Private Sub picUnterschrift_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUnterschrift.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            picUnterschrift.Cursor = Cursors.Cross
            down = True
            ' Draws the starting point at once, so a click with no movement still leaves a dot.
            picUnterschrift_MouseMove(sender, e)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            If EvrovanMsgBox.Show("Unterschrift speichern", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Unterschrift speichern", "nicht speichern", "Unterschrift zu Auftrag") = EvrovanMsgBoxResult.EvrovanYes Then
                ' A right click offers to save the signature, always to this fixed file path and
                ' overwriting any earlier file there.
                picUnterschrift.Image.Save("C:\Unterschrift_text.jpg", Imaging.ImageFormat.Jpeg)
            End If
        End If
    End Sub

    Private Sub picUnterschrift_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUnterschrift.MouseMove
        If down Then
            Dim bitmap As Bitmap = picUnterschrift.Image
            Dim myGraphics As Graphics = Graphics.FromImage(bitmap)
            ' The first event of a stroke has no previous point, so it sets one pixel; later moves
            ' draw a line from the last point, which keeps fast strokes unbroken.
            If Not uselastpoint Then
                uselastpoint = True
                bitmap.SetPixel(e.Location.X, e.Location.Y, Color.Black)
            Else
                myGraphics.DrawLine(Pens.Black, e.Location, lastpoint)
            End If
            lastpoint = e.Location
            picUnterschrift.Image = bitmap
        End If
    End Sub

    Private Sub picUnterschrift_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUnterschrift.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            down = False
            ' Clearing uselastpoint here keeps the next stroke from being joined to the end of
            ' this one.
            uselastpoint = False
            picUnterschrift.Cursor = Cursors.Default
        End If
    End Sub

    '##########################################################################################
    ' Werte rechnen
    '##########################################################################################
    Private Sub WerteRechnen()
        ' Net is material plus labour plus surcharges, VAT is net times the order's factor, and
        ' gross is net plus VAT; empty boxes count as 0. Example: 100 + 200 + 50 gives 350, and a
        ' factor of 0.19 gives 66.5 VAT and 416.5 gross.
        Dim clsBerechnung As New RegieDaten.Berechnungen(m_VorgangNummer, m_LfdNr_Termin)

        tbxNettoSumme.EvrovanText = UtilDouble.NZ(tbxMaterial.Text, 0) + UtilDouble.NZ(tbxLohn.Text, 0) + UtilDouble.NZ(tbxZuAbschläge.Text, 0)
        tbxMwst.EvrovanText = UtilDouble.NZ(tbxNettoSumme.Text) * clsBerechnung.GetMwstFaktorFromVorgang
        tbxRgBetrag.EvrovanText = UtilDouble.NZ(tbxNettoSumme.Text, 0) + UtilDouble.NZ(tbxMwst.Text, 0)
    End Sub

    '##########################################################################################
    ' Werte in Textboxen füllen
    '##########################################################################################
    Private Sub WerteBesetzen()
        Dim clsBerechnung As New RegieDaten.Berechnungen(m_VorgangNummer, m_LfdNr_Termin)
        Dim dGesamtMaterial As Double
        Dim dstunden As Double
        ' The order total must be computed before GesamtMaterial, GesamtLohn and GesamtSumme are
        ' read below.
        clsBerechnung.VorgangSummeBerechnen(True)
        clsBerechnung.Lohn_Stunden_Aus_Tabelle(m_MonteurNummer, dGesamtMaterial, dGesamtMaterial, dstunden, False)

        tbxMaterial.EvrovanText = clsBerechnung.GesamtMaterial
        tbxStunden.EvrovanText = dstunden.ToString
        ' Labour shown is the computed labour total plus the hourly-wage positions for this
        ' fitter.
        tbxLohn.EvrovanText = clsBerechnung.GesamtLohn + clsBerechnung.Get_StundenLohnposSummeInEuro(m_MonteurNummer, True)
        ' Surcharges are whatever the total holds beyond labour and material. Example: total 400,
        ' labour 250, material 100 gives 50.
        tbxZuAbschläge.EvrovanText = clsBerechnung.GesamtSumme - (UtilDouble.NZ(clsBerechnung.GesamtLohn, 0) + UtilDouble.NZ(clsBerechnung.GesamtMaterial, 0))
        WerteRechnen()
    End Sub

    '##########################################################################################
    ' Text aus Regieauftrag holen und in entsprechende Felder schreiben
    '##########################################################################################
    Private Sub Form_Laden()
        Dim clsShortDaten As New Daten(m_VorgangNummer)
        ' Kept in a field because the text-edit and release handlers later write through this same
        ' object.
        m_clsDaten = clsShortDaten
        m_clsDaten.AuftragLesen()
        tbxAusgegführteArbeiten.Text = UtilString.NZ(m_clsDaten.clsRegieauftrag.Auftrag.DurchgeführteArbeiten)
    End Sub

    Private Sub tbxLohn_TextDurchEingabeGeaendert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxLohn.TextDurchEingabeGeaendert

    End Sub

    Private Sub tbxStunden_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxStunden.TextDurchEingabeGeaendert
        Dim clsRunden As New Berechnungen()
        ' Hours are rounded only when the box is not empty.
        If Not UtilDouble.NumLeer(tbxStunden.Text) Then
            tbxStunden.Text = clsRunden.ABA_StundenRunden(tbxStunden.Text)
        End If

        Dim clsBerechnungen As New Berechnungen(m_VorgangNummer, m_LfdNr_Termin)
        Dim dMonteurStunden As Double = 0.0
        Dim dEigenkostenProStunde As Double = 0.0
        ' On yes, labour is replaced by hours times the fitter's billing rate, e.g. 2.5 h at 60
        ' gives 150. On no, the labour box is kept as it is, and the totals are recomputed either
        ' way.
        If EvrovanMsgBox.Show("Neue Berechnung", EvrovanMsgBoxStyle.ButtonYesNo, "Arbeitszeit neu berechnen", "nicht neu berechnen", "Stunden manuell festlegen") = EvrovanMsgBoxResult.EvrovanYes Then
            Dim clsMonteur As New RegieDaten.Monteure(m_MonteurNummer)
            clsMonteur.MonteurLohnkostenErmitteln()
            dMonteurStunden = clsMonteur.VerrechnungsStatzProStunde
            dEigenkostenProStunde = clsMonteur.LohnKostenProStunde_Eigen
            tbxLohn.EvrovanText = CType(tbxStunden.Text, Double) * dMonteurStunden
        End If
        WerteRechnen()
    End Sub

    Private Sub tbxAusgegführteArbeiten_TextDurchEingabeGeaendert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAusgegführteArbeiten.TextDurchEingabeGeaendert

        ' Every typed change asks the user whether the performed-work text should be written back
        ' to the order.
        If EvrovanMsgBox.Show("Auftragsdaten wurden geändert", EvrovanMsgBoxStyle.ButtonYesNo, "geänderte Daten speichern", "nicht speichern", "Änderungen") = EvrovanMsgBoxResult.EvrovanYes Then
            m_clsDaten.clsRegieauftrag.Auftrag.DurchgeführteArbeiten = tbxAusgegführteArbeiten.Text
            m_clsDaten.clsRegieauftrag.Auftrag.DatenSchreiben()
        End If
    End Sub

    Private Sub btnZurVerrechnungFrei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZurVerrechnungFrei.Click

        If EvrovanMsgBox.Show("Möchten Sie den ausgewählten Vorgang als fertiggestellt markieren. Nach der Freigabe ist keine weitere Bearbeitung mehr möglich", EvrovanMsgBoxStyle.ButtonYesNo, "Als fertiggestellt markieren", "Weiter bearbeiten", "Auftrag abschließen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' Sets the release flag on the loaded order and stores it. The prompt text says no
            ' further editing is possible afterwards.
            m_clsDaten.clsRegieauftrag.Auftrag.VomMonteurFreigegeben = True
            m_clsDaten.clsRegieauftrag.Auftrag.DatenSchreiben()
        End If
    End Sub

    Private Sub btnABA_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnABA_Drucken.Click
        Dim drucken As New Drucken(m_VorgangNummer, True)
        drucken.KleinteileDrucken()
    End Sub

    Private Sub ABAInRgWandeln()
        Dim clsBerechnung As New RegieDaten.Berechnungen(m_VorgangNummer)
        Dim dMonteurStunden As Double = UtilDouble.NZ(tbxStunden.Text, 0)
        Dim dStundenLohn As Double
        Dim dEigenStundenLohn As Double


        Dim clsMonteur As New RegieDaten.Monteure(m_MonteurNummer)
        clsMonteur.MonteurLohnkostenErmitteln()
        dStundenLohn = clsMonteur.VerrechnungsStatzProStunde
        dEigenStundenLohn = clsMonteur.LohnKostenProStunde_Eigen

        ' Adds one labour position from the hours box at the fitter's billing rate, then reloads
        ' the order header and changes the order type to invoice.
        clsBerechnung.LohnPositionEinfügen(CType(tbxStunden.Text, Double), dStundenLohn, "", 0)

        Dim clsRegieauftrag As New RegieDaten.RegieAuftrag(m_VorgangNummer)
        clsRegieauftrag.KopfLesen()
        clsRegieauftrag.VorgangArtSetzen(RegieDaten.RegieAuftrag.RegieArten.Rechnung, True)

    End Sub

    Private Sub btnRechnungDruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRechnungDruck.Click
        ' Reads the order's type from its header row, doubling single quotes in the order number
        ' so it stays valid inside the SQL literal. Only type 5 can be converted and printed here.
        Dim iArtKennzeichen As Integer = RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Art", "KleinteilKopf", "Nummer='" & Replace(m_VorgangNummer, "'", "''") & "'")
        If iArtKennzeichen = 5 Then
            If EvrovanMsgBox.Show("Möchten Sie den Arbeitsauftrag jetzt in eine Rechnung wandeln", EvrovanMsgBoxStyle.ButtonYesNo, "In Rechnung wandeln", "Abbrechen", "Rechnung drucken") = EvrovanMsgBoxResult.EvrovanYes Then
                ABAInRgWandeln()
                Dim drucken As New Drucken(m_VorgangNummer, True)
                drucken.KleinteileDrucken()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order key, appointment number and fitter number, set once in the constructor and used by
    ''' every calculation and data call.
    ''' </summary>
    Private m_VorgangNummer As String
    Private m_LfdNr_Termin As String
    Private m_MonteurNummer As Integer

    ''' <summary>
    ''' Set only by Form_Laden, so the handlers that use it depend on the constructor having run
    ''' that method.
    ''' </summary>
    Private m_clsDaten As Daten

    Public Sub New(ByVal VorgangsNummer As String, ByVal LfdNr_Termin As String, ByVal MonteurNummer As Integer)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        m_VorgangNummer = VorgangsNummer
        m_LfdNr_Termin = LfdNr_Termin
        m_MonteurNummer = MonteurNummer
        ' Fügt Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Unterschrift_Init()
        ' Totals are filled before the order text is loaded. WerteBesetzen builds its own
        ' calculation object and does not need m_clsDaten.
        WerteBesetzen()
        Form_Laden()

    End Sub
End Class
