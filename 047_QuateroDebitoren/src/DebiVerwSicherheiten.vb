' Shows warranty retentions (Gewährleistungen) and guarantees (Bürgschaften) in a grid, filtered
' by status, and lets the user book a security out, undo that booking, or open the related debtor.
' The constructor stores the requested type and status and decorates the navigation tree. When the
' form is shown, LoadNode turns them into a child node, and ShowNode derives type and status from
' that node's name and loads the rows through ShowSicherheiten. The fields m_Typ and m_Art always
' mirror the view on screen; the right-click popup and both booking methods depend on them, and
' both booking methods end by calling LoadNode to refresh the same view.
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Debitoren.Allgemein.DebiConnect
Imports Quatero.Debitoren.Allgemein.DebiCore


''' <summary>
''' Formular zur Anzeige von Sicherheiten eines Kunden.
''' </summary>
Public Class DebiVerwSicherheiten

#Region "Enums"

    ''' <summary>
    ''' Art der Bürgschaften und Gewährleistungen (alle, laufende, fällige, bezahlte)
    ''' </summary>
    Public Enum SicherheitArt
        Alle
        Laufende
        Bezahlte
        ''' <summary>
        ''' Fällige has the value 5, not 3, so enum values cannot serve as child-node indexes;
        ''' LoadNode maps each member to its tree position explicitly (Fällige is the second child,
        ''' index 1).
        ''' </summary>
        Fällige = 5
    End Enum

    ''' <summary>
    ''' Typ der Sicherheit (Gewährleistung oder Bürgschaft)
    ''' </summary>
    Public Enum SicherheitTyp
        Gewährleistung
        Bürgschaft
    End Enum

#End Region

#Region "Member"

    ''' <summary>
    ''' Assigning Nothing to an enum field gives its zero value, so these start as Gewährleistung
    ''' and Alle until the constructor overwrites them.
    ''' </summary>
    Private m_Typ As SicherheitTyp = Nothing
    Private m_Art As SicherheitArt = Nothing
    ''' <summary>
    ''' Debtor form last opened from this form; SelektiertenDebitorAnzeigen reuses it while it is
    ''' still visible instead of opening another one.
    ''' </summary>
    Private _CurrentAnzeigeDebiForm As DebiVerw = Nothing

#End Region

#Region "Konstruktor"

    ''' <summary>
    ''' Initialisiert Formular für Gewährleistungen/Bürgschaften
    ''' </summary>
    ''' <param name="Typ">Gewährleistung oder Bürgschaft</param>
    ''' <param name="Art">Sicherheit muss unter einer bestimmten Art im Baum vorhanden sein ( Alle, Laufende, Bezahlte, Fällige )</param>
    Public Sub New(ByVal Typ As SicherheitTyp, ByVal Art As SicherheitArt)
        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Only stored here; nothing is loaded until the Shown event runs LoadNode.
        m_Typ = Typ
        m_Art = Art

        'BearbeitungsNavigation
        Me.trvNavigation.ImageList = Basis.App.Bilder.ImageListMenueImage
        ' The node keys must match the designer's node names; an unknown key makes Nodes(key)
        ' return Nothing, and setting ImageKey on it throws.
        Me.trvNavigation.Nodes("NodeGewährleistung").ImageKey = "OrdnerGruenOffen"
        Me.trvNavigation.Nodes("NodeGewährleistung").SelectedImageKey = "OrdnerGruenOffen"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewAlle").ImageKey = "Dokumente"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewAlle").SelectedImageKey = "Dokumente"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewFällige").ImageKey = "Glocke"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewFällige").SelectedImageKey = "Glocke"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewOffene").ImageKey = "BuchOffen"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewOffene").SelectedImageKey = "BuchOffen"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewBezahlte").ImageKey = "DokumentOK"
        Me.trvNavigation.Nodes("NodeGewährleistung").Nodes("NodeGewBezahlte").SelectedImageKey = "DokumentOK"

        Me.trvNavigation.Nodes("NodeBürgschaft").ImageKey = "OrdnerGruenOffen"
        Me.trvNavigation.Nodes("NodeBürgschaft").SelectedImageKey = "OrdnerGruenOffen"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgAlle").ImageKey = "Dokumente"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgAlle").SelectedImageKey = "Dokumente"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgFällige").ImageKey = "Glocke"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgFällige").SelectedImageKey = "Glocke"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgOffene").ImageKey = "BuchOffen"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgOffene").SelectedImageKey = "BuchOffen"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgBezahlte").ImageKey = "DokumentOK"
        Me.trvNavigation.Nodes("NodeBürgschaft").Nodes("NodeBürgBezahlte").SelectedImageKey = "DokumentOK"
        ' With the glyphs hidden and every node expanded, the two-level tree always stays fully
        ' open.
        Me.trvNavigation.ShowPlusMinus = False
        Me.trvNavigation.ExpandAll()

    End Sub

#End Region

#Region "Form Events"
    ''' <summary>
    ''' The first query runs only after the form is on screen, not in the constructor.
    ''' </summary>
    Private Sub DebiVerwSicherheiten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoadNode()
    End Sub
#End Region

#Region "Control Events"

    ''' <summary>
    ''' Leitet neuselektierten Baumnode so um, dass Daten im grdSicherheiten dargestellt werden.
    ''' </summary>
    Private Sub trvNavigation_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvNavigation.AfterSelect
        ' Selecting a parent node moves the selection to its first child, the "Alle" node. The
        ' child's own AfterSelect does not redirect again because it is not a parent. No data is
        ' loaded here; the grid is refilled only through ShowNode.
        If e.Node.Name = "NodeGewährleistung" Or e.Node.Name = "NodeBürgschaft" Then
            Me.trvNavigation.SelectedNode = e.Node.Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' Every mouse click, on parent and child nodes alike, goes through ShowNode, which loads the
    ''' grid.
    ''' </summary>
    Private Sub trvNavigation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick
        ShowNode(e.Node)
    End Sub

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Maps m_Typ and m_Art to a child node, assuming the designer order Alle, Fällige, Offene,
    ''' Bezahlte under each parent. Example: Bürgschaft with Laufende gives NodeBürgschaft.Nodes(2),
    ''' which ShowNode recognises by its name NodeBürgOffene. Also reloads the current view after a
    ''' booking.
    ''' </summary>
    Private Sub LoadNode()

        Dim HauptNode As TreeNode = Nothing
        Dim SelectedNode As TreeNode = Nothing

        If m_Typ = SicherheitTyp.Gewährleistung Then
            HauptNode = trvNavigation.Nodes("NodeGewährleistung")
        ElseIf m_Typ = SicherheitTyp.Bürgschaft Then
            HauptNode = trvNavigation.Nodes("NodeBürgschaft")
        End If
        Select Case m_Art
            Case SicherheitArt.Alle
                SelectedNode = HauptNode.Nodes(0)
            Case SicherheitArt.Fällige
                SelectedNode = HauptNode.Nodes(1)
            Case SicherheitArt.Laufende
                SelectedNode = HauptNode.Nodes(2)
            Case SicherheitArt.Bezahlte
                SelectedNode = HauptNode.Nodes(3)
        End Select

        ' ShowNode sets type and status again from the node name, so the node actually found at
        ' that index decides what is shown.
        ShowNode(SelectedNode)

    End Sub

    ''' <summary>
    ''' Veranlasst Anzeige der Sicherheiten für ausgewählten Node
    ''' </summary>
    ''' <param name="n">Selektierter Node des Baums</param>
    Private Sub ShowNode(ByVal n As TreeNode)
        If n.Name = "NodeGewährleistung" Or n.Name = "NodeBürgschaft" Then
            'immer untersten Node anzeigen wenn Hauptknoten selektiert wird
            Me.trvNavigation.SelectedNode = n.Nodes(0)
        Else
            'Aktuelle Selection pflegen (z.B. wenn über popUp aufgerufen -> FrmDebiVerw)
            Me.trvNavigation.SelectedNode = n
        End If

        ' Each of the eight child nodes sets m_Typ and m_Art before loading, so the popup and the
        ' booking methods act on the view on screen; the "Offene" nodes map to Laufende. A node
        ' name not listed here leaves the state and the grid unchanged.
        Select Case trvNavigation.SelectedNode.Name
            Case "NodeGewAlle"
                m_Typ = SicherheitTyp.Gewährleistung
                m_Art = SicherheitArt.Alle
                ShowSicherheiten(SicherheitTyp.Gewährleistung, SicherheitArt.Alle)
            Case "NodeGewFällige"
                m_Typ = SicherheitTyp.Gewährleistung
                m_Art = SicherheitArt.Fällige
                ShowSicherheiten(SicherheitTyp.Gewährleistung, SicherheitArt.Fällige)
            Case "NodeGewOffene"
                m_Typ = SicherheitTyp.Gewährleistung
                m_Art = SicherheitArt.Laufende
                ShowSicherheiten(SicherheitTyp.Gewährleistung, SicherheitArt.Laufende)
            Case "NodeGewBezahlte"
                m_Typ = SicherheitTyp.Gewährleistung
                m_Art = SicherheitArt.Bezahlte
                ShowSicherheiten(SicherheitTyp.Gewährleistung, SicherheitArt.Bezahlte)
            Case "NodeBürgAlle"
                m_Typ = SicherheitTyp.Bürgschaft
                m_Art = SicherheitArt.Alle
                ShowSicherheiten(SicherheitTyp.Bürgschaft, SicherheitArt.Alle)
            Case "NodeBürgFällige"
                m_Typ = SicherheitTyp.Bürgschaft
                m_Art = SicherheitArt.Fällige
                ShowSicherheiten(SicherheitTyp.Bürgschaft, SicherheitArt.Fällige)
            Case "NodeBürgOffene"
                m_Typ = SicherheitTyp.Bürgschaft
                m_Art = SicherheitArt.Laufende
                ShowSicherheiten(SicherheitTyp.Bürgschaft, SicherheitArt.Laufende)
            Case "NodeBürgBezahlte"
                m_Typ = SicherheitTyp.Bürgschaft
                m_Art = SicherheitArt.Bezahlte
                ShowSicherheiten(SicherheitTyp.Bürgschaft, SicherheitArt.Bezahlte)
        End Select
    End Sub

    ''' <summary>
    ''' Zeigt die Sicherheiten einer bestimmten Art und eines bestimmten Typs
    ''' </summary>
    Private Sub ShowSicherheiten(ByVal Typ As SicherheitTyp, ByVal Art As SicherheitArt)
        ' Rows are queried again on every call. The navigator and the grid share one
        ' BindingSource, so the navigator's position follows the grid's selection.
        bs.DataSource = DebiConnect.GetDebitoren_Sicherheiten(Typ, Art)
        bNavSicherheiten.BindingSource = bs
        grdSicherheiten.DataSource = bs

        ' Formats are set after binding and refer to columns by the names the query result
        ' supplies; the footer gets a money format for the same Betrag column.
        grdSicherheiten.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        grdSicherheiten.SetColumnFormat("BeginnDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdSicherheiten.SetColumnFormat("EndeDatum", EvrovanDataGridViewColumnFormat.Datum)
        grdSicherheitenFooter.SetFooterColumnBetragFormat("Betrag")
        grdSicherheitenFooter.Refresh()
        grdSicherheiten.Refresh()
    End Sub


#End Region

#Region "Buttons"

    ''' <summary>
    ''' ÖffnungsLogik für PopUp nach RightMouseClick
    ''' </summary>
    ''' <remarks>Wegen individueller Anzeige von PopupItems je nach Selektionsmodus</remarks>
    Private Sub grdSicherheiten_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdSicherheiten.CellMouseDown

        ' Right clicks on the header row (RowIndex -1) are ignored. The clicked row is selected
        ' first so that SelectedRows(0), here and in the booking methods, is that row.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 Then
            grdSicherheiten.SelectRow(e.RowIndex)
            ' The item label uses the enum name, e.g. "Bürgschaft ausbuchen".
            Dim Titel As String = Me.m_Typ.ToString
            Dim pu As New Basis.Forms.PopUp(Me)

            ' Only the booking-out item is added without the False argument in the Fällige view,
            ' and only the undo item in the Bezahlte view; in Alle and Laufende both items carry
            ' it.
            If m_Art = SicherheitArt.Fällige Then
                pu.AddItem(Titel & " ausbuchen", "HausPfeil", AddressOf popUp_SicherheitAusbuchen_Click)
                pu.AddItem("Ausbuchen rückgängig", "PfeilBogen", AddressOf popUp_SicherheitRueckAusbuchen_Click, False)
                pu.AddItemSeperator()
            ElseIf m_Art = SicherheitArt.Bezahlte Then
                pu.AddItem(Titel & " ausbuchen", "HausPfeil", AddressOf popUp_SicherheitAusbuchen_Click, False)
                pu.AddItem("Ausbuchen rückgängig", "PfeilBogen", AddressOf popUp_SicherheitRueckAusbuchen_Click)
                pu.AddItemSeperator()
            Else
                pu.AddItem(Titel & " ausbuchen", "HausPfeil", AddressOf popUp_SicherheitAusbuchen_Click, False)
                pu.AddItem("Ausbuchen rückgängig", "PfeilBogen", AddressOf popUp_SicherheitRueckAusbuchen_Click, False)
                pu.AddItemSeperator()
            End If

            ' Added in every view; the label quotes the RechNr of the selected row.
            pu.AddItem("Debitor " & grdSicherheiten.SelectedRows(0).Cells("RechNr").Value & " anzeigen", "Debitor", AddressOf popUp_RechnungAnzeigen_Click)

            pu.Show()
        End If

    End Sub

    ''' <summary>
    ''' Follows the grid selection only while a debtor form opened from here is still visible;
    ''' otherwise a selection change opens nothing.
    ''' </summary>
    Private Sub grdSicherheiten_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSicherheiten.SelectionChanged
        If Not _CurrentAnzeigeDebiForm Is Nothing AndAlso _CurrentAnzeigeDebiForm.Visible Then
            SelektiertenDebitorAnzeigen()
        End If
    End Sub

#End Region

#Region "PopUps"

    ''' <summary>
    ''' Books the selected security out on its account, for Gewährleistung with an optional payment
    ''' booking, and then reloads the view.
    ''' </summary>
    Private Sub SicherheitAusbuchen()
        Dim RechNr As String
        Dim KdNr As String
        Dim VorgNr As String
        Dim Betrag As Double
        Dim KontoTyp As Allgemein.DebitorEvrovanKonto

        If Me.grdSicherheiten.SelectedRows.Count > 0 Then
            RechNr = Me.grdSicherheiten.SelectedRows(0).Cells("RechNr").Value
            KdNr = Me.grdSicherheiten.SelectedRows(0).Cells("KdNr").Value
            VorgNr = Me.grdSicherheiten.SelectedRows(0).Cells("VorgNr").Value
            Betrag = Me.grdSicherheiten.SelectedRows(0).Cells("Betrag").Value
            ' The account type follows the view's m_Typ, not any column of the row.
            KontoTyp = CType(IIf(m_Typ = SicherheitTyp.Gewährleistung, Allgemein.DebitorEvrovanKonto.Gewährleistung, Allgemein.DebitorEvrovanKonto.Bürgschaft), Allgemein.DebitorEvrovanKonto)

            Dim Debi As New Debitor
            Debi.RechNr = RechNr
            ' CInt throws if the KdNr cell is not numeric.
            Debi.KdNr = CInt(KdNr)
            Debi.VorgNr = VorgNr

            'Sicherheit ausbuchen
            If KontoTyp = Allgemein.DebitorEvrovanKonto.Gewährleistung Then
                ' The amount is always booked as negative, whatever its sign in the grid: 1200 and
                ' -1200 both become -1200. This negative sign is what SicherheitRueckAusbuchen
                ' matches with Betrag < 0.
                Debi.BuchungEintragen(KontoTyp, Math.Abs(Betrag) * -1, FiBu.FiBuKonten.GetDebitorFiBuKonto(KontoTyp), Date.Today, "Sicherheit ausgebucht.", True, False, True)
                EvrovanMsgBox.Show("Sicherheit erfolgreich ausgebucht!", EvrovanMsgBoxStyle.PictureExclamation)
                ' Answering "Zahlungseingang buchen" also books Betrag as a payment received, with
                ' the grid value unchanged; "Offen lassen" adds no further booking.
                Select Case Basis.Forms.EvrovanMsgBox.Show("Rechnung?", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo, "Zahlungseingang buchen", "Offen lassen", "DebiVerwSicherheiten", "ZahlungBuchen")
                    Case Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                        Debi.BuchungEintragen(Allgemein.DebitorEvrovanKonto.Zahlungseingang, Betrag, FiBu.FiBuKonten.GetDebitorFiBuKonto(Allgemein.DebitorEvrovanKonto.Zahlungseingang), Date.Today, "Sicherheit bezahlt.")
                End Select
            ElseIf KontoTyp = Allgemein.DebitorEvrovanKonto.Bürgschaft Then
                ' For guarantees the booking differs in its text and its first boolean argument,
                ' and no payment prompt follows.
                Debi.BuchungEintragen(KontoTyp, Math.Abs(Betrag) * -1, FiBu.FiBuKonten.GetDebitorFiBuKonto(KontoTyp), Date.Today, "Bürgschaft ausgebucht.", False, False, True)
                EvrovanMsgBox.Show("Bürgschaft erfolgreich ausgebucht!", EvrovanMsgBoxStyle.PictureExclamation)
            End If
            LoadNode()

        End If
    End Sub

    Private Sub SicherheitRueckAusbuchen()
        Dim RechNr As String
        Dim Konto As String

        If Me.grdSicherheiten.SelectedRows.Count > 0 Then
            RechNr = Me.grdSicherheiten.SelectedRows(0).Cells("RechNr").Value
            ' IIf returns Object, so CStr turns the chosen account constant into the string for
            ' the query parameter.
            Konto = CStr(IIf(m_Typ = SicherheitTyp.Gewährleistung, FiBu.FiBuKonten.D_GEWÄHRLEISTUNG, FiBu.FiBuKonten.D_BÜRGSCHAFT))

            With DebiConnect.SqlConnector.CreateSqlCommand
                ' Removes every negative booking of this invoice on that account, so several
                ' book-outs of the same invoice are undone together; positive bookings such as the
                ' payment received are kept.
                .CommandText = "DELETE FROM DebiVerw_Buchungen WHERE RechNr=@RechNr AND Betrag < 0 AND KontoEvrovan=@KontoEvrovan"
                .Parameters.AddWithValue("@RechNr", RechNr)
                .Parameters.AddWithValue("@KontoEvrovan", Konto)
                .ExecuteNonQuery()
            End With
            LoadNode()
        End If
    End Sub

    Private Sub SelektiertenDebitorAnzeigen()
        If Me.grdSicherheiten.SelectedRows.Count > 0 Then
            Dim RechNr As String = Basis.Datentypen.UtilString.NZ(Me.grdSicherheiten.SelectedRows(0).Cells("RechNr").Value)
            ' Opens a new debtor form when there is none or it is no longer visible; otherwise it
            ' shows the debtor in the open form, so repeated calls keep a single window.
            If _CurrentAnzeigeDebiForm Is Nothing OrElse Not _CurrentAnzeigeDebiForm.Visible Then
                _CurrentAnzeigeDebiForm = DebiConnect.DebitorenNeuÖffnen(RechNr)
            Else
                _CurrentAnzeigeDebiForm.ShowDebitor(RechNr)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The popup handlers have the EventHandler signature so they can be passed with AddressOf;
    ''' each one forwards to the matching method for the selected row.
    ''' </summary>
    Protected Sub popUp_SicherheitAusbuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SicherheitAusbuchen()
    End Sub

    Protected Sub popUp_SicherheitRueckAusbuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SicherheitRueckAusbuchen()
    End Sub

    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektiertenDebitorAnzeigen()
    End Sub

#End Region

End Class
