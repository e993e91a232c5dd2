Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class DebiVerwGutschriftAuswahl
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private m_RechNr As String                               'RechnungsNummer des OPs
    Private m_KdNr As Integer                                'KundenNummer
    Private m_OPBetrag As Double
    Private m_Ansicht As AufrufAnsicht 'Enum mit Aufrufart

    Private SqlRe As SqlConnectResult

    Public Enum AufrufAnsicht As Integer
        VonÜbersicht = 0
        VonStapelverarbeitung = 1
    End Enum

    ''' <summary>
    ''' Besorgt die ausgewählten Daten
    ''' </summary>
    ''' <param name="RechNr">RechnungsNummer des OPs</param>
    ''' <param name="KdNr">KundenNummer</param>
    ''' <param name="OPBetrag">Betrag des OPs</param>
    ''' <param name="Ansicht">Enumeration der Ansicht</param>
    Public Sub New(ByVal RechNr As String, ByVal KdNr As Integer, ByVal OPBetrag As Double, ByVal Ansicht As AufrufAnsicht)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_RechNr = RechNr
        m_KdNr = KdNr
        m_OPBetrag = OPBetrag
        m_Ansicht = Ansicht
        ' LoadFormular runs first, so the sum is taken over an empty grid and Rest starts equal to
        ' the OP amount. LoadData must follow, because it sets SqlRe, which SaveData writes
        ' through.
        LoadFormular()         'Für die Ansicht notwendig
        LoadData()             'Dto.
    End Sub

    ''' <summary>
    ''' Für YesNoMessage!
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DebiVerwGutschriftAuswahl_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Wegen YesNoMassage bei allen Möglichkeiten
        If Me.DialogResult = Windows.Forms.DialogResult.None Then
            ' A close through the window frame leaves DialogResult at None. This way the caller
            ' always sees Cancel instead.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    ''' <summary>
    ''' Vorbesetzung und Optionen für verschiedene Ansichten
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub LoadFormular()
        lblRechNr.Text = "Rechnung: " & m_RechNr
        txtOPBetrag.EvrovanText = m_OPBetrag
        txtGutschrift.Text = "0,00"
        txtRest.Text = "0,00"
        'hier Summen noch nach Selektion
        SummenBerechnen()

        If m_Ansicht = AufrufAnsicht.VonÜbersicht Then
            btnBuchen.Text = "&Übernehmen"        'aus Übersicht
        ElseIf m_Ansicht = AufrufAnsicht.VonStapelverarbeitung Then
            btnBuchen.Text = "&Buchen"            'aus Stapelverarbeitung

        End If
    End Sub

    ''' <summary>
    ''' Laden der Op-Daten und Bindung von Daten an Oberflächensteuerelemente
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadData()

        SqlRe = DebiConnect.GetDebitoren_GutschriftenZumVerbuchen(m_KdNr, m_RechNr) 'OP selectieren

        bs.DataSource = SqlRe.DataTable
        bNavAuswahl.BindingSource = bs
        grdAuswahl.DataSource = bs

        grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"ID", "VerbuchRechNr", "VorgNr"}
        ' Only the tick and the amount can be edited, and the three key columns stay hidden.
        grdAuswahl.EvrovanDGVEditColumns = New String() {"Auswahl", "VerbuchBetrag"}

        'visuell unsichtbar schalten
        grdAuswahl.Columns.Item("ID").Visible = False
        grdAuswahl.Columns.Item("VerbuchRechNr").Visible = False
        grdAuswahl.Columns.Item("VorgNr").Visible = False

        'Formatierung
        grdAuswahl.SetColumnFormat("Auswahl", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)
        grdAuswahl.SetColumnFormat("VerbuchBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        grdAuswahl.SetColumnFormat("GsBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuchen.Click
        'OHNE ENDEDIT KOMMT MAN IN KEINER KOMBO AN DIE SPALTE SELECTCHANGED!!!

        grdAuswahl.EndEdit()
        'Zuerst prüfen ob überbucht wird
        If CDbl(txtRest.Text) < 0 Then
            MsgBox("Restbetrag negativ!" & vbCrLf & "Buchung abgebrochen.", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Exit Sub
        End If

        ' If saving fails, the dialog stays open and DialogResult is not set.
        If SaveData() = False Then Exit Sub
        If m_Ansicht = AufrufAnsicht.VonStapelverarbeitung Then
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub grdAuswahl_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellContentClick

        ' A click on the column header has row index -1 and must not be treated as a tick.
        If e.RowIndex = -1 Then Exit Sub
        'haken setzen im Auswahlfeld
        If e.ColumnIndex = Me.grdAuswahl.Columns.Item("Auswahl").Index Then
            SetDatenAuswahl(UtilBool.Change(CBool(Me.grdAuswahl(e.ColumnIndex, e.RowIndex).Value)), e.RowIndex)
        End If
    End Sub
    Private Sub grdAuswahl_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellValidated

        If e.ColumnIndex = Me.grdAuswahl.Columns.Item("VerbuchBetrag").Index Then
            ' Any positive amount ticks the row, and zero or a negative amount unticks it, so the
            ' tick follows the entered amount.
            If Me.grdAuswahl(e.ColumnIndex, e.RowIndex).Value > 0 Then
                Me.grdAuswahl("Auswahl", e.RowIndex).Value = True
            Else
                Me.grdAuswahl("Auswahl", e.RowIndex).Value = False
            End If
            'Summen
            SummenBerechnen()
        End If

    End Sub

    Private Sub SetDatenAuswahl(ByVal Auswahl As Boolean, ByVal RowIdx As Integer)
        Me.grdAuswahl.EndEdit()

        If RowIdx < Me.grdAuswahl.Rows.Count Then
            Me.grdAuswahl.Rows(RowIdx).Cells("Auswahl").Value = Auswahl

            If Auswahl = True Then
                'ZuBu minimumzero
                If CDbl(Me.txtRest.Text) > Me.grdAuswahl.Rows(RowIdx).Cells("GsBetrag").Value Then
                    Me.grdAuswahl.Rows(RowIdx).Cells("VerbuchBetrag").Value = Me.grdAuswahl.Rows(RowIdx).Cells("GsBetrag").Value
                Else
                    Me.grdAuswahl.Rows(RowIdx).Cells("VerbuchBetrag").Value = CDbl(Me.txtRest.Text)
                End If
            Else
                Me.grdAuswahl.Rows(RowIdx).Cells("VerbuchBetrag").Value = 0
            End If

        End If
        ' This shows the new values in a cell that is still being edited.
        Me.grdAuswahl.RefreshEdit()

        'Summen neu berechnen
        SummenBerechnen()

    End Sub
    Private Sub SummenBerechnen()
        Dim GsSumme As Double
        For Each row As DataGridViewRow In Me.grdAuswahl.Rows                       'aktuelle Summen berechnen
            GsSumme += row.Cells("VerbuchBetrag").Value
        Next
        txtGutschrift.EvrovanText = GsSumme
        ' Rest is the open amount minus all allocated amounts, read back from the formatted boxes.
        ' Example: OP 100,00 with credits of 30,00 and 50,00 gives a Gutschrift of 80,00 and a
        ' Rest of 20,00.
        txtRest.EvrovanText = CDbl(txtOPBetrag.Text) - CDbl(txtGutschrift.Text)
    End Sub
    ''' <summary>
    ''' Daten der Selektierten Rechnung aktualisieren
    ''' </summary>
    ''' <remarks></remarks>
    Private Function SaveData() As Boolean
        Me.grdAuswahl.EndEdit()
        'Daten vom Form abholen, wegen manueller Betragsänderung
        SqlRe.DataTable = bs.DataSource
        Return SqlRe.SaveChanges
    End Function

    Public ReadOnly Property GutschriftSumme() As Double
        Get
            Return UtilDouble.NZ(txtGutschrift.Text)
        End Get
    End Property
End Class
