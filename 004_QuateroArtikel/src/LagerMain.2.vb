' Shows and edits the stock record (table Lagerkopf) of one article in one warehouse, keyed by
' m_AktHKZ, m_AktBestellNr and the warehouse chosen in cbxLager. DatenAnzeigen is the main path:
' it saves pending stock changes, reloads the row through Binding_Refresh into BS_Lager, binds the
' text boxes once in FelderBinden, and then fills the calculated figures from a
' Quatero.Lager.Lager_Funktionen.DatenBerechnen object. Speichern checks the input with
' PlausiCheck and only then writes BS_Lager and BS_Bewegung back through their SQL wrappers,
' leaving m_DatenStatus at Gesehen. Option Compare Text makes string comparisons such as HKZ = "*"
' case-insensitive.
Option Compare Text

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Artikel.Daten.Artikel_SqlConnector

Partial Public Class LagerMain
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Property"
    ''' <summary>
    ''' Set from cbxLager in Binding_Refresh, where a missing selection becomes 0 and stops loading;
    ''' every stock and value calculation uses it as the warehouse number.
    ''' </summary>
    Property AktuellesLager() As Integer
    Property BearbeitungsStatus() As ArtikelStatus

#End Region

#Region "Globale Variable"

#End Region

#Region "Dim-Deklarationen"

#End Region

#Region "Globale Funktionen"

#End Region

#Region "Funktionen und Methoden"

    ''' <summary>
    ''' Checks order number, dealer and warehouse in that order. It stops at the first missing one,
    ''' so the user sees one message at a time, and it returns True only when all three are filled.
    ''' </summary>
    Private Function PlausiCheck() As Boolean

        PlausiCheck = True

        If UtilString.IsStringLeer(tbxBestellNr.Text) Then
            EvrovanMsgBox.Show("Die Bestellnummer wurde nicht angegeben", MsgBoxStyle.OkOnly, "Speichern nicht möglich")
            PlausiCheck = False
            Exit Function
        End If

        If UtilString.IsStringLeer(tbxHKZ.Text) Then
            EvrovanMsgBox.Show("Der Händler wurde nicht angegeben", MsgBoxStyle.OkOnly, "Speichern nicht möglich")
            PlausiCheck = False
            Exit Function
        End If
       
        If UtilInt.NumLeer(cbxLager.SelectedValue) Then
            EvrovanMsgBox.Show("Das Lager wurde nicht angegeben", MsgBoxStyle.OkOnly, "Speichern nicht möglich")
            PlausiCheck = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' When PlausiCheck fails nothing is written, and m_DatenStatus keeps its current value.
    ''' </summary>
    Private Sub Speichern()

        If Not PlausiCheck() Then Exit Sub

        ' EndEdit moves the value still being typed in a bound control into the current row;
        ' without it SaveChanges would miss the last edit.
        BS_Lager.EndEdit()
        If Not BS_Lager.DataSource Is Nothing Then                  '--- Wenn DataSource = Nothing, dann gibt es keinen Satz
            SqlRe.DataTable = BS_Lager.DataSource                     'DataTable zum Speichern setzen
            SqlRe.SaveChanges()
        End If

        ' Movements are saved the same way through their own wrapper. A BindingSource without a
        ' DataSource has no rows to save.
        BS_Bewegung.EndEdit()
        If Not BS_Bewegung.DataSource Is Nothing Then
            m_grdDataSQLRe_Bewegung.DataTable = BS_Bewegung.DataSource
            m_grdDataSQLRe_Bewegung.SaveChanges()
        End If

        m_DatenStatus = MaskenStatus.Gesehen

    End Sub

    ''' <summary>
    ''' Acts only in state Übernehmen or Bearbeiten. Yes runs Speichern, which can still stop in
    ''' PlausiCheck and leave the state unchanged; No cancels the current BS_Lager edit and marks
    ''' the data as seen.
    ''' </summary>
    Private Sub DatenStatusCheck()

        If m_DatenStatus = MaskenStatus.Übernehmen Or m_DatenStatus = MaskenStatus.Bearbeiten Then
            Dim intErg As Integer
            intErg = EvrovanMsgBox.Show("Ihre Änderungen wurden noch nicht gespeichert", MsgBoxStyle.YesNo, "Änderungen speicher", "verwerfen")
            If intErg = MsgBoxResult.Yes Then
                Speichern()
            Else
                BS_Lager.CancelEdit()
                m_DatenStatus = MaskenStatus.Gesehen
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each grid setter creates a new ArtikelControls with the current dealer and order number,
    ''' with Nothing passed through NZ, and lets it fill the grid and its totals control.
    ''' </summary>
    Private Sub grdLagerBestandSetzen()
        With New Suchen.Artikel_FormularControls.ArtikelControls
            .HKZ = UtilString.NZ(m_AktHKZ)
            .BestellNummer = UtilString.NZ(m_AktBestellNr)
            .grdLagerBestandDatenSetzen(grdBestaendeInLager, BeständeSummen)
        End With
    End Sub
    Private Sub grdVerplantSetzen()
        With New Suchen.Artikel_FormularControls.ArtikelControls
            .HKZ = UtilString.NZ(m_AktHKZ)
            .BestellNummer = UtilString.NZ(m_AktBestellNr)
            .grdVerplantDatenSetzen(grdVerplant, VerplantSummen)
        End With
    End Sub
    Private Sub grdBestellungenSetzen()
        With New Suchen.Artikel_FormularControls.ArtikelControls
            .HKZ = UtilString.NZ(m_AktHKZ)
            .BestellNummer = UtilString.NZ(m_AktBestellNr)
            .grdBestellDatenSetzen(grdBestellungen, BestellungSummen)
        End With
    End Sub

    ''' <summary>
    ''' Reads the "Nummer" cell of the first selected row, so a row must be selected; the
    ''' right-click handler selects the clicked row before the popup can call this.
    ''' </summary>
    Private Sub BestellVorgangAnzeigen()
        SharedFunctions.BestellVorgangAnzeigen(UtilString.NZ(grdBestellungen.SelectedRows.Item(0).Cells("Nummer").Value, ""))

    End Sub

    Private Sub BestellVorgangAnzeigen_Verplant()
        SharedFunctions.BestellVorgangAnzeigen(UtilString.NZ(grdVerplant.SelectedRows.Item(0).Cells("Nummer").Value, ""))

    End Sub

    ''' <summary>
    ''' Only a right click on a real row opens the popup. HitTest gives a RowIndex of -1 on headers
    ''' or empty space, and then nothing is shown.
    ''' </summary>
    Private Sub grdBestellungen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdBestellungen.MouseDown

        Dim intrVal As Integer

        intrVal = grdBestellungen.HitTest(e.X, e.Y).RowIndex

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim PopUp As New PopUp(Me)

            If intrVal >= 0 Then
                grdBestellungen.Rows(intrVal).Selected = True
                PopUp.AddItem("Bestellvorgang anzeigen", "suchen", AddressOf BestellVorgangAnzeigen)
                PopUp.Show()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The result stays at its default False unless SqlRe exists and its table holds at least one
    ''' row.
    ''' </summary>
    Private Function SatzVorhandenCheck() As Boolean
        If Not SqlRe Is Nothing Then
            If SqlRe.DataTable.Rows.Count > 0 Then
                SatzVorhandenCheck = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Loads the Lagerkopf row for the selected warehouse. It returns early, leaving BS_Lager as it
    ''' was, when the warehouse is 0 or the dealer or order number is empty.
    ''' </summary>
    Private Sub Binding_Refresh()

        AktuellesLager = UtilInt.NZ(cbxLager.SelectedValue, 0)

        'wenn der Datensatz geändert wird
        'und das Lager nur "0" ist, dann ist das Lager nicht
        'gestartet worden und es soll auch im Betrachtungszeitraum erst etwas angezeigt werden
        If UtilInt.NumLeer(AktuellesLager) Then Return

        'bei ein Artikel aufgerufen wird, ist der m_AktHKZ belegt und es gibt eine Bestellnummer
        If UtilString.IsStringLeer(m_AktHKZ) Then Return

        If UtilString.IsStringLeer(m_AktBestellNr) Then Return

        ' The values are concatenated into the SQL text. Single quotes are doubled, so O'Neil
        ' becomes 'O''Neil', and the integer warehouse number goes in unquoted.
        m_SqlString = "SELECT * FROM Lagerkopf " _
            & "WHERE LagerNummer=" & AktuellesLager _
            & " AND HKZ='" & Replace(UtilString.NZ(m_AktHKZ), "'", "''") & "'" _
            & " AND BestellNr='" & Replace(UtilString.NZ(m_AktBestellNr), "'", "''") & "'"

        ' Pending edits are committed before the DataSource is replaced, so they are not silently
        ' lost.
        BS_Lager.EndEdit()

        'anstatt GetDataNoEdit GetDataEdit benutzen
        Sqlre = Daten.Artikel_SqlConnector.SqlConnector.GetDataEdit(m_SqlString)
        ' The controls are bound to BS_Lager and not to the table, so swapping the DataSource
        ' updates them without binding them again.
        BS_Lager.DataSource = SqlRe.DataTable

        FelderBinden()

    End Sub

    ''' <summary>
    ''' Removes the reference and sub-article tabs when the global settings turn those views off.
    ''' </summary>
    Private Sub TabsVisibleSetzen()
        If Not VorgabenVerwalten.globalVorgaben.Artikel_RefArtikelAnzeige Then
            TabLagerDaten.TabPages.Remove(TabLagerDaten.TabPages.Item("tabReferenzen"))
        End If
        If Not VorgabenVerwalten.globalVorgaben.Artikel_UnterArtikelAnzeigen Then
            TabLagerDaten.TabPages.Remove(TabLagerDaten.TabPages.Item("tabUnterArtikel"))
        End If
    End Sub

    ''' <summary>
    ''' FelderBinden calls this with True before adding the bindings and with False right after, so
    ''' these boxes are visible only while they are being bound.
    ''' </summary>
    Private Sub VerborgeneFelderSetzenZumBinden(ByVal sichtbar As Boolean)

        tbxLagerNummer.Visible = sichtbar
        tbxLagerArtikelIdent.Visible = sichtbar
        tbxHKZ.Visible = sichtbar
        tbxArtikelIdent.Visible = sichtbar
        tbxBestellNr.Visible = sichtbar

        tbxEk.Visible = sichtbar
        tbxLetzterEkZu.Visible = sichtbar
        tbxLetzterEkAm.Visible = sichtbar
        tbxDurchEK.Visible = sichtbar

    End Sub
    ''' <summary>
    ''' The FelderGebunden flag keeps the bindings from being added more than once. Binding the same
    ''' control property twice throws an exception in WinForms.
    ''' </summary>
    Private Sub FelderBinden()
        Try
            If FelderGebunden = False Then
                VerborgeneFelderSetzenZumBinden(True)
                tbxLagerArtikelIdent.DataBindings.Add("Text", BS_Lager, "LagerArtikelIdent")
                tbxLagerNummer.DataBindings.Add("Text", BS_Lager, "LagerNummer")
                tbxArtikelIdent.DataBindings.Add("Text", BS_Lager, "ArtikelIdent")
                tbxBestellNr.DataBindings.Add("Text", BS_Lager, "BestellNr")
                tbxHKZ.DataBindings.Add("Text", BS_Lager, "Hkz")
                ' The formatted bindings show DBNull as 0 and use the given number format, e.g.
                ' 1234.5 appears as 1,234.500 under an English culture. OnPropertyChanged writes
                ' back to the row on every change.
                tbxMaxBestand.DataBindings.Add("Text", BS_Lager, "Max Bestand", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.000")
                tbxMinBestand.DataBindings.Add("Text", BS_Lager, "Min Bestand", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.000")
                tbxOptBestand.DataBindings.Add("Text", BS_Lager, "Opt Bestand", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.000")
                tbxInventurbestand.DataBindings.Add("Text", BS_Lager, "Inventurbestand", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.000")
                tbxAbgewertetAuf.DataBindings.Add("Text", BS_Lager, "AbgewertetAuf", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00")
                tbxLagerFachNr.DataBindings.Add("Text", BS_Lager, "Lagerfach Nr")
                tbxVerkaufteMenge.DataBindings.Add("Text", BS_Lager, "Verkauft", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.000")
                tbxDurchEK.DataBindings.Add("Text", BS_Lager, "DurchschnittEK", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00")
                VerborgeneFelderSetzenZumBinden(False)
                EkFelderSichtbarSetzen(True)
                FelderGebunden = True
                ' After the first binding the stock tab is brought to the front.
                TabLagerDaten.SelectedTab = TabBestand
            End If
        Catch ex As Exception
            ' Errors are only shown to the user and are not passed on, so the caller carries on
            ' with whatever was bound.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the stock calculated by the given DatenBerechnen into the given box, with a null
    ''' value passed through NZ.
    ''' </summary>
    Private Sub AktuellenBestandAnzeigen(ByVal clsLagerDaten As Quatero.Lager.Lager_Funktionen.DatenBerechnen, ByVal Feld As EvrovanTextBox)
        Feld.EvrovanText = UtilDouble.NZ(clsLagerDaten.GetLagerBestand())
    End Sub
    ''' <summary>
    ''' With 0 the current warehouse is used, and its stock goes to tbxAktuell along with its value.
    ''' With a positive number that warehouse's stock goes to tbxBestandLagerUmbuchen, and no value
    ''' is shown.
    ''' </summary>
    Private Sub AktuellenBestandAnzeigen(Optional ByVal AnderesLager As Integer = 0)
        Try
            Dim clsLagerDaten As New Quatero.Lager.Lager_Funktionen()
            clsLagerDaten.Hkz = m_AktHKZ
            clsLagerDaten.Bestellnr = m_AktBestellNr
            clsLagerDaten.LagerNummer = AktuellesLager
            If AnderesLager > 0 Then clsLagerDaten.LagerNummer = AnderesLager

            Dim tmpDaten As New Quatero.Lager.Lager_Funktionen.DatenBerechnen(clsLagerDaten)
            If AnderesLager = 0 Then
                AktuellenBestandAnzeigen(tmpDaten, tbxAktuell)
                LagerWertAnzeigen(tmpDaten)     'es wird der Lagerwert für das aktuelle Lager angezeigt!
            Else
                AktuellenBestandAnzeigen(tmpDaten, tbxBestandLagerUmbuchen)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' An empty caption falls back to "Wert", and the dealer code is passed on to
    ''' LagerWertAnzeigen.
    ''' </summary>
    Public Sub lblLagerwertSetzen(ByVal lbl As String, ByVal HKZ As String)
        If UtilString.IsStringLeer(lbl) Then
            lblLagerWert.Text = "Wert"
        Else
            lblLagerWert.Text = lbl
        End If
        LagerWertAnzeigen(HKZ)
    End Sub

    ''' <summary>
    ''' HKZ "*" clears the dealer filter, an empty HKZ uses the current article's dealer, and any
    ''' other value is used as given. Order number and warehouse always come from the current
    ''' article.
    ''' </summary>
    Private Sub LagerWertAnzeigen(Optional ByVal HKZ As String = "")

        Dim clsLagerDaten As New Quatero.Lager.Lager_Funktionen
        If Not UtilString.IsStringLeer(HKZ) Then
            If HKZ = "*" Then
                clsLagerDaten.Hkz = ""
            Else
                clsLagerDaten.Hkz = HKZ
            End If
        Else
            clsLagerDaten.Hkz = m_AktHKZ
        End If

        clsLagerDaten.Bestellnr = m_AktBestellNr
        clsLagerDaten.LagerNummer = AktuellesLager

        Dim tmpDaten As New Quatero.Lager.Lager_Funktionen.DatenBerechnen(clsLagerDaten)
        LagerWertAnzeigen(tmpDaten)

    End Sub

    Private Sub LagerWertAnzeigen(ByVal clsLagerDaten As Quatero.Lager.Lager_Funktionen.DatenBerechnen)

        ' Outside Finder_LagerBearbeitung mode nothing happens, not even the grid refresh at the
        ' end.
        If m_Hauptform.MaskenModus <> ArtikelMaskenModus.Finder_LagerBearbeitung Then Exit Sub

        ' The global setting decides whether the value is calculated at all. When it is off, the
        ' box and its label are hidden.
        If CType(VorgabenVerwalten.globalVorgaben, Daten.Artikel_GlobalVar).Lager_WertErmittelnFürAnzeige Then
            tbxLagerwert.Visible = True
            lblLagerWert.Visible = True
            ' The value is taken at article purchase price and rounded to two decimals.
            tbxLagerwert.EvrovanText = UtilDouble.SetNachkomma(UtilDouble.NZ(clsLagerDaten.GetLagerWert(Quatero.Lager.Lager_Funktionen.DatenBerechnen.WertAls.ArtikelEk)), 2)
        Else
            lblLagerWert.Visible = False
            tbxLagerwert.Visible = False
        End If

        m_Hauptform.grdLager.Refresh()

    End Sub

    ''' <summary>
    ''' Runs only when the main form has an article form attached. LagerWurdeGeändert forces the
    ''' stock value to be recalculated even when it is already shown.
    ''' </summary>
    Public Sub DatenAnzeigen(Optional ByVal LagerWurdeGeändert As Boolean = False)

        Try

            If Not m_Hauptform.ArtikelBearbeitung Is Nothing Then

                ' The article form is looked up once and kept. The TryCast gives Nothing when the
                ' subform is not an ArtikelMain.
                If m_ArtikelMain Is Nothing Then m_ArtikelMain = TryCast(m_Hauptform.ArtikelBearbeitung.SubForm, ArtikelMain)

                ' Unsaved stock changes are written before the fields are reset and reloaded;
                ' otherwise the reload would overwrite them.
                If LagerDatenGeändert Then
                    Speichern()
                    LagerDatenGeändert = False
                End If

                FelderInitialisieren()            'Zuerst die Felder initialisieren

                'Binding_Refresh wird im Setup gemacht und als man dies wieder eingestellt hat, gab es Problem bei der Anzeige
                Binding_Refresh()

                tbxKurztext.Text = UtilString.NZ(m_ArtikelMain.Text1.Text) & " " & UtilString.NZ(m_ArtikelMain.Text2.Text) & UtilString.NZ(m_ArtikelMain.Text3.Text)

                'nachdem sich der Lagerwert ändert, soll immer neu angezeigt werden.
                'deshalb hohlst er sich immer neu aus  der Datenbank
                If Not BeimLaden Then
                    Dim clsLagerDaten As New Quatero.Lager.Lager_Funktionen
                    clsLagerDaten.Hkz = m_AktHKZ
                    clsLagerDaten.Bestellnr = m_AktBestellNr
                    clsLagerDaten.LagerNummer = AktuellesLager

                    Dim tmpDaten As New Quatero.Lager.Lager_Funktionen.DatenBerechnen(clsLagerDaten)
                    'Aktuellen Bestand anzeigen
                    AktuellenBestandAnzeigen(tmpDaten, tbxAktuell)

                    'Bestellte Menge
                    tbxBestellteMenge.EvrovanText = tmpDaten.GetBestellteMenge()

                    'Lieferdatum
                    tbxLieferungAm.EvrovanText = tmpDaten.GetLieferdatum()

                    'Verplante Menge
                    tbxVerplanteMenge.EvrovanText = tmpDaten.GetVerplanteMenge(-1, "")

                    'Diposition
                    tbxDisponibleMenge.EvrovanText = tmpDaten.Artikel_GetLagerDisponibel()
                    LagerDispoInfoAkt(tmpDaten)

                    'EK-Einzelpreis
                    tbxEk.EvrovanText = UtilDouble.NZ(CType(m_ArtikelMain.EK, TextBox).Text, 0)
                    ' The unit purchase price is EK divided by the price unit, e.g. EK 25 per 100
                    ' gives 0.25. When NumLeer reports the price unit as empty, EK is used
                    ' unchanged.
                    If UtilDouble.NumLeer(CType(PreisPer, ComboBox).Text) Then
                        tbxEinkaufEinzel.EvrovanText = UtilDouble.NZ(CType(m_ArtikelMain.EK, TextBox).Text, 0)
                    Else
                        tbxEinkaufEinzel.EvrovanText = UtilDouble.NZ(CType(m_ArtikelMain.EK, TextBox).Text, 0) / UtilDouble.NZ(CType(PreisPer, ComboBox).Text, 0)
                    End If

                    EK_VorBuchung = tbxEinkaufEinzel.Text

                    'Letzter VK
                    tbxLetzterVK.EvrovanText = UtilDouble.NZ(CType(m_ArtikelMain.ListenVk, TextBox).Text)
                    ' A missing last purchase date falls back to CDate("00:00:00").
                    tbxLetzterEkAm.EvrovanText = UtilDate.NZ(CType(m_ArtikelMain.LetztEkDatum, TextBox).Text, CDate("00:00:00"))

                    tbxLetzterEkZu.EvrovanText = UtilDouble.NZ(CType(m_ArtikelMain.LetzterEK, TextBox).Text)

                    'Lagerwert des gesamten Lagers ermitteln'
                    clsLagerDaten.Hkz = "*"
                    clsLagerDaten.Lagerfach = "*"
                    'ist die Lagerwert-Anzeige in der Vorgaben gesetzt, dann wird der Lagerwert angezeigt
                    If UtilDouble.NumLeer(tbxLagerwert.Text) OrElse LagerWurdeGeändert Then
                        LagerWertAnzeigen("")
                    End If

                    ' Tab-specific figures follow the base fields, because they can depend on the
                    ' values set above.
                    TabDatenAnzeigen()                'Diese Methode enthält alle für diesen Tab spezifischen Anzeigen

                End If

                Refresh()

                ' The focus is set last, after the repaint, so it lands on a control that has
                ' already been filled.
                LagerFocusSetzen()

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


#End Region

End Class
