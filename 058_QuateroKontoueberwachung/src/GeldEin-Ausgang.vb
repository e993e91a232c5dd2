' A dialog that splits one account assignment record, loaded by ID, into up to four new records,
' each optionally linked to an open debtor or creditor invoice. Load prefills row 1 with the full
' amount and any invoice the record already names. The D and K buttons put a picked invoice into
' m_AryZuordnungen, and every amount change recomputes the remainder. On split, each nonzero row
' becomes a new record, and the source record is deleted only if at least one was created.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Public Class KontoüberwKontoBewSplitt

    Private m_Zuord As KontoZuordsatz
    ''' <summary>
    ''' Slots 0 to 3 hold the invoice chosen for rows 1 to 4, as a Debitor, a Kreditor or Nothing.
    ''' BuchungAnlegen reads slot Zeile - 1 and branches on its runtime type.
    ''' </summary>
    Private m_AryZuordnungen(3) As Object

    Public Sub New(ByVal nZuordID As Integer)
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Zuord = New KontoZuordsatz(nZuordID)
        ' The record must be read here, because Load and every later step use its Name, Betrag,
        ' BuchDatum and invoice fields.
        m_Zuord.Nachlesen()
    End Sub

    Private Sub KontoüberwKontoBewSplitt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = m_Zuord.Name & " vom " & m_Zuord.BuchDatum & " splitten"
        txtRestBetrag.EvrovanText = 0
        txtBetrag1.EvrovanText = m_Zuord.Betrag

        txtRechNr1.Text = m_Zuord.VerbuchenMit_RNr
        ' The existing invoice is loaded into slot 0 only when both the invoice number and the
        ' customer number are filled, so that row 1 keeps its link. A debtor invoice is looked up
        ' by number alone, a creditor invoice by number and partner number.
        If Not UtilString.IsStringLeer(m_Zuord.VerbuchenMit_RNr) AndAlso _
        Not UtilString.IsStringLeer(m_Zuord.VerbuchenMit_KdNr) Then
            'Rechnungsdaten auslesen
            If m_Zuord.BewArt = "Debitor" OrElse _
               m_Zuord.BewArt = "DebitorGs" Then
                Dim DebiRechnung As New Debitoren.Debitor(m_Zuord.VerbuchenMit_RNr)
                DebiRechnung.Nachlesen()
                m_AryZuordnungen(0) = DebiRechnung
            Else
                Dim KrediRechnung As New Kreditoren.Kreditor(m_Zuord.VerbuchenMit_RNr, m_Zuord.VerbuchenMit_KdNr)
                KrediRechnung.Nachlesen()
                m_AryZuordnungen(0) = KrediRechnung
            End If
        End If
    End Sub

    Private Sub KontoüberwKontoBewSplitt_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Any close other than through btnAufteilen, such as the window's close box, is reported
        ' to the caller as Cancel.
        If Not Me.DialogResult = DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' All four debtor buttons share this handler, and the sender's Name selects the row. If the
    ''' search returns Nothing, no row and no slot changes.
    ''' </summary>
    Private Sub btnD1_Click(sender As Object, e As EventArgs) Handles btnD4.Click, btnD3.Click, btnD2.Click, btnD1.Click
        Dim Rechnung As Debitoren.Debitor
        Rechnung = Debitoren.Debitor.Suchen("", Debitoren.Allgemein.DebiRechArt.Offen)
        If Not Rechnung Is Nothing Then
            Select Case DirectCast(sender, Button).Name
                Case "btnD1"
                    m_AryZuordnungen(0) = Rechnung
                    txtRechNr1.Text = Rechnung.RechNr
                    txtBetrag1.Text = UtilString.NZ(Rechnung.GetOPBetrag)
                Case "btnD2"
                    m_AryZuordnungen(1) = Rechnung
                    txtRechNr2.Text = Rechnung.RechNr
                    txtBetrag2.Text = UtilString.NZ(Rechnung.GetOPBetrag)
                Case "btnD3"
                    m_AryZuordnungen(2) = Rechnung
                    txtRechNr3.Text = Rechnung.RechNr
                    txtBetrag3.Text = UtilString.NZ(Rechnung.GetOPBetrag)
                Case "btnD4"
                    m_AryZuordnungen(3) = Rechnung
                    txtRechNr4.Text = Rechnung.RechNr
                    txtBetrag4.Text = UtilString.NZ(Rechnung.GetOPBetrag)
            End Select
            RestbetragBerechnen()
        End If
    End Sub

    Private Sub btnK1_Click(sender As Object, e As EventArgs) Handles btnK4.Click, btnK3.Click, btnK2.Click, btnK1.Click
        Dim Rechnung As Kreditoren.Kreditor
        Rechnung = Kreditoren.Kreditor.Suchen("", Kreditoren.Allgemein.KrediRechArt.offen)
        If Not Rechnung Is Nothing Then
            Select Case DirectCast(sender, Button).Name
                Case "btnK1"
                    m_AryZuordnungen(0) = Rechnung
                    txtRechNr1.Text = Rechnung.RechNr
                    ' The creditor's open amount goes into the row with its sign inverted: an open
                    ' amount of 250 fills the row with -250.
                    txtBetrag1.Text = UtilString.NZ(Rechnung.GetOPBetrag * -1)
                Case "btnK2"
                    m_AryZuordnungen(1) = Rechnung
                    txtRechNr2.Text = Rechnung.RechNr
                    txtBetrag2.Text = UtilString.NZ(Rechnung.GetOPBetrag * -1)
                Case "btnK3"
                    m_AryZuordnungen(2) = Rechnung
                    txtRechNr3.Text = Rechnung.RechNr
                    txtBetrag3.Text = UtilString.NZ(Rechnung.GetOPBetrag * -1)
                Case "btnK4"
                    m_AryZuordnungen(3) = Rechnung
                    txtRechNr4.Text = Rechnung.RechNr
                    txtBetrag4.Text = UtilString.NZ(Rechnung.GetOPBetrag * -1)
            End Select
            RestbetragBerechnen()
        End If
    End Sub

    Private Sub btnAufteilen_Click(sender As Object, e As EventArgs) Handles btnAufteilen.Click
        ' This becomes True once any of the four rows has produced a new record.
        Dim ersetzt As Boolean = False
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag1.Text), 1) Then
            ersetzt = True
        End If
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag2.Text), 2) Then
            ersetzt = True
        End If
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag3.Text), 3) Then
            ersetzt = True
        End If
        If BuchungAnlegen(UtilDouble.NZ(txtBetrag4.Text), 4) Then
            ersetzt = True
        End If
        ' If all four amounts are 0, no record is created and the original stays in place,
        ' although the dialog still closes with OK.
        If ersetzt Then
            m_Zuord.Löschen()
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True when a record was created for the row and False when the amount is 0. It has no
    ''' declared return type.
    ''' </summary>
    Private Function BuchungAnlegen(ByVal Betrag As Double, ByVal Zeile As Integer)
        If Not Betrag = 0 Then
            'Zuordnungssatz für Zeile Buchen
            Dim ZuordSatz As New KontoZuordsatz
            ZuordSatz.Betrag = Betrag
            ZuordSatz.Waehrung = m_Zuord.Waehrung
            ZuordSatz.Name = m_Zuord.Name
            ZuordSatz.VZ1 = m_Zuord.VZ1
            ZuordSatz.VZ2 = m_Zuord.VZ2
            ZuordSatz.BuchDatum = m_Zuord.BuchDatum 'Muss erst hier gesetzt werden da sonst OPBetrag überschrieben wird
            'Daten aus Zuordnung übertragen
            Dim Zuordnung As Object
            ' Zeile 1 to 4 maps to slot 0 to 3. A row with an amount but no picked invoice reaches
            ' Case Else.
            Zuordnung = m_AryZuordnungen(Zeile - 1)
            Select Case True
                Case TypeOf Zuordnung Is Debitoren.Debitor
                    Dim TmpObj As Debitoren.Debitor
                    TmpObj = Zuordnung
                    ZuordSatz.RechDatum = TmpObj.RechDatum
                    ZuordSatz.RechBetrag = TmpObj.GetRechBetrag
                    ZuordSatz.OPBetrag = TmpObj.GetOPBetrag
                    ' The invoice currency is set to the home currency code, for debtor and
                    ' creditor rows alike.
                    ZuordSatz.RechWaehrung = Basis.Waehrung.GetHauswaehrung.WKZ
                    ZuordSatz.VerbuchenMit_RNr = TmpObj.RechNr
                    ZuordSatz.VerbuchenMit_KdNr = TmpObj.KdNr
                    If TmpObj.IsGutschrift Then
                        ZuordSatz.BewArt = "DebitorGs"
                    Else
                        ZuordSatz.BewArt = "Debitor"
                    End If
                Case TypeOf Zuordnung Is Kreditoren.Kreditor
                    Dim TmpObj As Kreditoren.Kreditor
                    TmpObj = Zuordnung
                    ZuordSatz.RechDatum = TmpObj.RechDatum
                    ZuordSatz.RechBetrag = TmpObj.GetRechBetrag
                    ZuordSatz.OPBetrag = TmpObj.GetOPBetrag
                    ZuordSatz.RechWaehrung = Basis.Waehrung.GetHauswaehrung.WKZ
                    ZuordSatz.VerbuchenMit_RNr = TmpObj.RechNr
                    ' The creditor's LiefNr is stored in VerbuchenMit_KdNr, the same field that
                    ' Load passes as the second argument when rebuilding a Kreditor.
                    ZuordSatz.VerbuchenMit_KdNr = TmpObj.LiefNr
                    If TmpObj.IsGutschrift Then
                        ZuordSatz.BewArt = "KreditorGs"
                    Else
                        ZuordSatz.BewArt = "Kreditor"
                    End If
                Case Else
                    ' A row without an invoice gets this fixed date in place of an invoice date,
                    ' and its BewArt and invoice fields are left unset.
                    ZuordSatz.RechDatum = #12/31/1899#
            End Select

            ' Each new record is created already marked for posting, without cash discount and
            ' flagged OK.
            ZuordSatz.Buchen = True 'Wenn Buchen = True, dann wird Status automatisch auf OK gesetzt
            ZuordSatz.Skonto = False
            ZuordSatz.OK = True

            'Anlegen
            ZuordSatz.Anlegen()
            Return True
        Else
            Return False 'nicht buchen, wenn betrag null ist
        End If
    End Function
    Private Sub RestbetragBerechnen()
        ' The remainder is the original amount minus all four rows, with blank text counted as 0
        ' by NZ. For example, Betrag 1000 with rows 600 and 250 gives 150.
        txtRestBetrag.EvrovanText = m_Zuord.Betrag - UtilDouble.NZ(txtBetrag1.Text) - UtilDouble.NZ(txtBetrag2.Text) - UtilDouble.NZ(txtBetrag3.Text) - UtilDouble.NZ(txtBetrag4.Text)
    End Sub

    Private Sub txtBetrag_TextWurdeGeaendert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBetrag4.TextWurdeGeaendert, txtBetrag3.TextWurdeGeaendert, txtBetrag2.TextWurdeGeaendert, txtBetrag1.TextWurdeGeaendert
        RestbetragBerechnen()
    End Sub
    Private Sub txtBetrag_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBetrag4.Enter, txtBetrag3.Enter, txtBetrag2.Enter, txtBetrag1.Enter
        Dim TmpSender As EvrovanTextBox = sender
        ' Entering a row whose amount is empty or 0 fills it with the current remainder. For
        ' example, a remainder of 150 puts 150 into that row.
        If UtilDouble.NZ(TmpSender.Text) = 0 Then 'Wenn noch kein Betrag eingetragen ist...
            TmpSender.EvrovanText = txtRestBetrag.Text 'Restbetrag einsetzen
        End If
    End Sub
End Class
