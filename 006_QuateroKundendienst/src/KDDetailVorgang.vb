' Shows one Kundendienst Vorgang read-only in a detail form. ShowVorgang is the entry point: it
' loads the header row, the list of appointments and the list of positions through
' KDRegieProviderBasis and binds them to three BindingSources. The bindings are created once and
' reused, so later calls only swap the data sources. Buttons and a right-click popup, which is
' offered only when a KDBaumProvider is set, both lead to the same two actions: opening the
' Vorgang itself and opening its document folder. The folder action is enabled only when that
' folder exists.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Kundendienst.Allgemein

Public Class KDDetailVorgang
    Inherits EvrovanForm
    Implements IKDDetailForm

    ''' <summary>
    ''' Passes Nothing for both the main form and the tree provider, which also turns off the
    ''' right-click popup in Form_MouseDown.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal nMainForm As Allgemein.IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        Call MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        Call InitializeComponent()

        'Fügen Sie Initialisierungen unterhalb des Aufrufs von InitializeComponent() hinzu.
        Me.MainForm = nMainForm
        ' Dereferences nMainForm directly, so the main form must be supplied before the help
        ' context can be set.
        Me.MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.Kundendienst
        Me.KDBaum = nKDBaum

        Me.EvrovanFormMouseDownEnabled = True
        ' Routes mouse-down events on the form to Form_MouseDown, where the right button opens the
        ' popup menu.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = New System.Windows.Forms.MouseEventHandler(AddressOf Form_MouseDown)
    End Sub

    Private Sub KDDetailAdresse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Public Sub ShowVorgang(ByVal nVorgang As Kundendienst.KDBaumVorgang)
        ' A missing Vorgang or empty number leaves the form showing whatever it showed before.
        If nVorgang Is Nothing OrElse UtilString.IsStringLeer(nVorgang.Nummer) Then Return

        Me.Vorgang = nVorgang
        ' The header is built in steps, for example "Vorgang 1001", then ", R55" if a bill number
        ' exists, then " (offen)" if a status exists.
        Me.KdHeaderLabel1.Text = "          Vorgang " & Vorgang.Nummer

        Dim dtKopf As DataTable = KDRegieProviderBasis.GetVorgangKopf(Vorgang.Nummer)

        ' Without a header row the method stops here, so appointments, positions, totals and the
        ' document button keep their earlier state.
        If dtKopf.Rows.Count <= 0 Then Return

        Dim RechnungNummer As String = UtilString.NZ(dtKopf.Rows(0)("RechnungNummer"))
        If Not UtilString.IsStringLeer(RechnungNummer) Then Me.KdHeaderLabel1.Text &= "," & " " & RechnungNummer

        Dim Status As String = UtilString.NZ(dtKopf.Rows(0)("Status"))
        If Not UtilString.IsStringLeer(Status) Then Me.KdHeaderLabel1.Text &= " (" & Status & ")"


#Region "Kopf"
        Me.bsKopf.DataSource = dtKopf

        ' The bindings survive between calls, so they are added only on the first call, which is
        ' detected by the customer number box having none; later calls just replace
        ' bsKopf.DataSource.
        If Me.txtAdrNummer.DataBindings.Count <= 0 Then
            Me.txtAdrNummer.DataBindings.Add("Text", Me.bsKopf, "KundenNummer")
            Me.txtName1.DataBindings.Add("Text", Me.bsKopf, "Name1")
            Me.txtName2.DataBindings.Add("Text", Me.bsKopf, "Name2")
            Me.txtName3.DataBindings.Add("Text", Me.bsKopf, "Name4")
            Me.txtStrasse.DataBindings.Add("Text", Me.bsKopf, "Strasse")

            Me.txtArbNummer.DataBindings.Add("Text", Me.bsKopf, "B_KundenNummer")
            Me.txtArbName1.DataBindings.Add("Text", Me.bsKopf, "B_Name1")
            Me.txtArbName2.DataBindings.Add("Text", Me.bsKopf, "B_Name2")
            Me.txtArbName3.DataBindings.Add("Text", Me.bsKopf, "B_Name4")
            Me.txtArbStrasse.DataBindings.Add("Text", Me.bsKopf, "B_Strasse")
        End If

        Dim Land As String = UtilString.NZ(dtKopf.Rows(0)("Land"))
        Dim PLZ As String = UtilString.NZ(dtKopf.Rows(0)("PLZ"))
        Dim Ort As String = UtilString.NZ(dtKopf.Rows(0)("Ort"))
        ' An empty country falls back to "D", so PLZ 80331 and Ort München give "D - 80331
        ' München".
        Me.txtPLZOrt.Text = IIf(UtilString.IsStringLeer(Land), "D", Land) & " - " & PLZ & " " & Ort

        Land = UtilString.NZ(dtKopf.Rows(0)("B_Land"))
        PLZ = UtilString.NZ(dtKopf.Rows(0)("B_PLZ"))
        Ort = UtilString.NZ(dtKopf.Rows(0)("B_Ort"))
        Me.txtArbPLZOrt.Text = IIf(UtilString.IsStringLeer(Land), "D", Land) & " - " & PLZ & " " & Ort
#End Region

#Region "Termine"
        Me.bsTermine.DataSource = KDRegieProviderBasis.GetVorgangTermine(Me.Vorgang.Nummer)

        Me.bNavTermine.BindingSource = Me.bsTermine

        If Me.txtTermin.DataBindings.Count <= 0 Then

            'TerminLfdNr muss vorhanden sein, da sie zur Identifizierung dient
            Me.lblTerminLfdNr.Visible = True
            ' The label is briefly made visible while the binding is added and then hidden, so it
            ' carries the current appointment's LfdNr without being shown; its TextChanged handler
            ' copies the number into the visible captions.
            Me.lblTerminLfdNr.DataBindings.Add("Text", Me.bsTermine, "LfdNr")
            Me.lblTerminLfdNr.Visible = False

            Me.txtTermin.DataBindings.Add("Text", Me.bsTermine, "Termin")
            Me.txtTerminZeit.DataBindings.Add("Text", Me.bsTermine, "Zeit")
            Me.txtMonteur.DataBindings.Add("Text", Me.bsTermine, "Monteur")
            ' Formatting is on and null shows as DBNull, so a duration of 1.5 is shown with one
            ' decimal followed by " Stunden".
            Me.txtTerminDauer.DataBindings.Add("Text", Me.bsTermine, "Termin_Dauer", True, Windows.Forms.DataSourceUpdateMode.OnValidation, DBNull.Value, "#,#0.0 Stunden")
            Me.txtErteiltAm.DataBindings.Add("Text", Me.bsTermine, "Erteilt_Am", True, Windows.Forms.DataSourceUpdateMode.OnValidation, DBNull.Value, "dd.MM.yyyy")
            Me.txtErteiltWie.DataBindings.Add("Text", Me.bsTermine, "Erteilt_Wie")
            Me.txtErteiltDurch.DataBindings.Add("Text", Me.bsTermine, "Erteilt_Durch")
            Me.txtArt.DataBindings.Add("Text", Me.bsTermine, "Termin_ArtText")
            Me.txtDurchzuführende.DataBindings.Add("Text", Me.bsTermine, "ArbeitsauftragBemerkung")
            Me.txtDurchgeführte.DataBindings.Add("Text", Me.bsTermine, "DurchgeführteArbeiten")
        End If

        ' With an empty list the bindings supply no values, so these fields are cleared by hand to
        ' avoid showing text from the previous Vorgang; clearing the LfdNr label also resets the
        ' captions to "Termin ".
        If Me.bsTermine.Count <= 0 Then   '  Keine Termine vorhanden
            Me.lblTerminLfdNr.Text = ""
            Me.txtTermin.Text = ""
            Me.txtTerminZeit.Text = ""
            Me.txtMonteur.Text = ""
            Me.txtTerminDauer.Text = ""
            Me.txtErteiltAm.Text = ""
            Me.txtErteiltWie.Text = ""
            Me.txtErteiltDurch.Text = ""
            Me.txtArt.Text = ""
        End If

        Dim selectTN As String = UtilString.NZ(dtKopf.Rows(0)("AktuelleTerminNr"))

        If Not UtilString.IsStringLeer(selectTN) Then   'Gegeben AktuelleTerminNr
            ' Only a DataTable source is searched; for any other source type the position stays
            ' where the rebinding left it.
            Dim dtTermin As DataTable = TryCast(Me.bsTermine.DataSource, DataTable)
            If dtTermin IsNot Nothing Then
                ' The loop uses the row count only as a limit: it starts at the first row and
                ' advances the BindingSource until its current LfdNr equals AktuelleTerminNr, so
                ' that appointment becomes the current one. If none matches, the position ends on
                ' the last row.
                Me.bsTermine.MoveFirst()                        ' Auf das erste Element navigieren
                For Each dr As DataRow In dtTermin.Rows
                    If UtilString.NZ(UtilControlsCore.GetProperty(Me.bsTermine, "LfdNr")) = selectTN Then   'sucht im Termin Datenquelle, bis LfdNr gleich der gegeben ist
                        Exit For
                    End If
                    Me.bsTermine.MoveNext()     'nächstes Element im bsTermine
                Next
            End If
        End If
#End Region

#Region "Positionen"
        Me.bsPositionen.DataSource = KDRegieProviderBasis.GetVorgangPositionen(Me.Vorgang.Nummer)

        Me.bNavPositionen.BindingSource = Me.bsPositionen

        Me.grdPositionen.DataSource = Nothing   'Datengrid bindung lösen und ohne Null vorbelegung funktioniert es nich (GDI+ Fehler)
        Me.grdPositionen.DataSource = Me.bsPositionen

        ' EK and VK are shown as amounts and Rabatt as a percentage; the column names must match
        ' those returned by GetVorgangPositionen.
        Me.grdPositionen.SetColumnFormat("EK", EvrovanDataGridViewColumnFormat.Betrag)
        Me.grdPositionen.SetColumnFormat("VK", EvrovanDataGridViewColumnFormat.Betrag)
        Me.grdPositionen.SetColumnFormat("Rabatt", EvrovanDataGridViewColumnFormat.Prozent)

        Me.grdPositionen.Columns("Menge").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.grdPositionen.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Sorting is switched off so the grid keeps the order supplied by the data source.
        Me.grdPositionen.SetColumnsSortMode(DataGridViewColumnSortMode.NotSortable)

        Dim Gesamtbeträge As KDRegieProviderBasis.RegieVorgangSummen = KDRegieProviderBasis.GetVorgangGesamt(Me.Vorgang.Nummer)
        ' Totals are shown with thousands grouping and two decimals, for example 1234.5 becomes
        ' "1,234.50" in the current culture's separators.
        Me.lblGesamtNetto.Text = Format(UtilDouble.NZ(Gesamtbeträge.GesamtNetto), "#,##0.00")
        Me.lblGesamtBrutto.Text = Format(UtilDouble.NZ(Gesamtbeträge.GesamtBrutto), "#,##0.00")
#End Region
        ' Runs only on a full load, because the early returns above skip it.
        SetDatenBilderStatus()
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Only the right button opens the menu, and only when a tree provider exists; the "Daten /
        ' Bilder" entry is enabled exactly when the button is.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Me.KDBaum IsNot Nothing Then
            Dim pup As New PopUp(Me)

            pup.AddItem("Vorgang anzeigen", "Regie", AddressOf popUp_VorgangAnzeigen_Click)
            pup.AddItem("Daten / Bilder", "Dokumente", AddressOf popUp_DatenBilder_Click, Me.btnDatenBilder.Enabled)
            Me.KDBaum.CreatePopUpMenue(pup)
        End If
    End Sub

    ''' <summary>
    ''' Fires whenever the bound LfdNr changes, whether by navigation, rebinding or clearing, and
    ''' keeps both visible captions in step.
    ''' </summary>
    Private Sub lblTerminLfdNr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTerminLfdNr.TextChanged
        lblTerminLfdNrAnzeige.Text = "Termin " & UtilString.NZ(Me.lblTerminLfdNr.Text)
        Me.grpTermine.Text = "Termin " & UtilString.NZ(Me.lblTerminLfdNr.Text)
    End Sub

    Private Sub btnVorgangAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVorgangAnzeigen.Click
        VorgangAnzeigen()
    End Sub

    Private Sub btnDatenBilder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatenBilder.Click
        DatenBilderÖffnen()
    End Sub

    Private Sub VorgangAnzeigen()
        ' Requires both a tree provider and a loaded Vorgang; the wait cursor covers the call to
        ' KDRegieProviderBasis.ShowVorgang.
        If Me.KDBaum IsNot Nothing AndAlso Me.Vorgang IsNot Nothing Then
            Me.Cursor = Cursors.WaitCursor
            KDRegieProviderBasis.ShowVorgang(Me.Vorgang.Nummer)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DatenBilderÖffnen()
        Try
            ' Hands the document path to the shell, which opens it in the associated program, for
            ' a folder the file browser; any error is shown to the user instead of being thrown.
            System.Diagnostics.Process.Start(Me.Vorgang.GetDokumentenPfad)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Achtung")
        End Try
    End Sub

    ''' <summary>
    ''' The button is enabled only when a Vorgang is loaded and its document path exists as a
    ''' directory.
    ''' </summary>
    Private Sub SetDatenBilderStatus()
        If Me.Vorgang IsNot Nothing Then
            Dim Pfad As String = Me.Vorgang.GetDokumentenPfad

            If IO.Directory.Exists(Pfad) Then
                Me.btnDatenBilder.Enabled = True
            Else
                Me.btnDatenBilder.Enabled = False
            End If
        Else
            Me.btnDatenBilder.Enabled = False
        End If
    End Sub

#Region "IKDDetailForm"
    ''' <summary>
    ''' Has an empty body, because the form only displays data and has nothing to save.
    ''' </summary>
    Public Sub Speichern() Implements IKDDetailForm.Speichern

    End Sub

    ''' <summary>
    ''' Set by ShowVorgang and read by the button and popup actions.
    ''' </summary>
    Public Property Vorgang() As KDBaumVorgang

#Region "ToolStripMenuePositionen"
    ''' <summary>
    ''' Popup handler wired in Form_MouseDown; it does the same as the button.
    ''' </summary>
    Protected Sub popUp_VorgangAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VorgangAnzeigen()
    End Sub

    Protected Sub popUp_DatenBilder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DatenBilderÖffnen()
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Assigned in the constructor, which also sets its help context.
    ''' </summary>
    Public Property MainForm() As Allgemein.IBaumMainForm Implements IKDDetailForm.MainForm

    ''' <summary>
    ''' A Nothing value disables the popup and VorgangAnzeigen.
    ''' </summary>
    Public Property KDBaum() As KDBaumProvider Implements IKDDetailForm.KDBaum

    Private _CurrentAnzeigeAdressForm As Object

End Class
