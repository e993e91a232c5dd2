' Edits article macros on a form with two grids: one of macro headers and one of the selected
' macro's elements. Selecting a header row copies its HKZ, macro number, descriptions and image
' path into member fields through MakroMeberVarSetzen. grdMakroElementeSetzen then passes those
' keys to m_MakroFormCtrls to load the element grid. Edited element rows are written back to
' ArtikelMakros, keyed by HKZ, macro number and line number. Create, edit and delete switch the
' entry group box or hand off to MakroBearbeitungWinform, and every delete ends by reloading the
' header grid. Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten.Constants
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Projektauftrag
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Lager
Imports Quatero.Controls

Imports quatero.Druckengine

Imports Microsoft.VisualBasic.FileIO
Imports System.Diagnostics
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Artikel_MakroBearbeiten
    Inherits Quatero.Basis.Forms.EvrovanForm


    ''' <summary>
    ''' Ausgewählte Makropositionen speichern
    ''' </summary>
    Private Sub MakroElementeSpeichern()

        Dim ZeilenNummer As Integer = 0

        Dim DR As DataRow

        ' Only rows in state Modified are written; added or deleted rows are skipped by this loop.
        For Each DR In sqlDt_MakroElemente.Rows

            If DR.RowState = DataRowState.Modified Then
                ' Quotes in the string keys are doubled, so an HKZ of O'X becomes 'O''X'.
                ' ZeilenNummer is inserted unquoted as a number.
                Dim SqlArtikelMakroUpdate As New SqlShortUpdate("ArtikelMakros", "HKZ='" & Replace(m_MakroHKZ, "'", "''") & "' AND MakroNummer='" & Replace(m_MakroNummer, "'", "''") & "' AND ZeilenNummer=" & DR.Item("ZeilenNummer"))
                Try
                    SqlArtikelMakroUpdate.AddFeldWithValue("SetMerker", DR.Item("SetMerker"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Ident", DR.Item("Ident"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Menge", DR.Item("Menge"))
                    ' Grid column names differ from the table columns here: Händler goes to
                    ' Haendler, Bestellnummer to ArtikelNr, and further down Steuerung to
                    ' Vkz_String.
                    SqlArtikelMakroUpdate.AddFeldWithValue("Haendler", DR.Item("Händler"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("ArtikelNr", DR.Item("Bestellnummer"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Matchcode", DR.Item("Matchcode"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("AufrufMerker", DR.Item("AufrufMerker"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Kennung", DR.Item("Kennung"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Vkz", DR.Item("Vkz"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Vkz_String", DR.Item("Steuerung"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("Kennziffer", DR.Item("Kennziffer"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("VonPos", DR.Item("VonPos"))
                    SqlArtikelMakroUpdate.AddFeldWithValue("BisPos", DR.Item("BisPos"))


                    SqlArtikelMakroUpdate.Execute()


                Catch ex As Exception
                    ' A failing row only shows the exception text, and the loop goes on with the
                    ' next row.
                    MsgBox(ex.ToString)
                End Try

            End If
        Next


    End Sub

    Private Sub grdMakroElementeSetzen(Optional ByVal NeuesMakro As Boolean = False)
        If Not (UtilString.IsStringLeer(m_MakroNummer) OrElse UtilDouble.NumLeer(m_ZeilenNummer) OrElse UtilString.IsStringLeer(m_MakroHKZ) OrElse NeuesMakro = True) Then
            m_MakroFormCtrls.MakroNummer = m_MakroNummer
            m_MakroFormCtrls.ZeilenNummer = m_ZeilenNummer
            m_MakroFormCtrls.MakroHKZ = m_MakroHKZ

        Else
            m_MakroFormCtrls.MakroNummer = ""
            m_MakroFormCtrls.ZeilenNummer = 0
            m_MakroFormCtrls.MakroHKZ = ""
        End If
        ' Fills the element grid, its DataTable, the navigator and the total label using the keys
        ' set just above.
        m_MakroFormCtrls.grd_MakroElementeSetzen(Me.grdMakroElemente, Me.sqlDt_MakroElemente, Me.bNavArtikel, Me.lblMakroGesamt)
    End Sub

    Private Sub MakroMeberVarSetzen()

        ' With no selected row only HKZ and macro number are cleared; the descriptions, image path
        ' and line number keep their previous values.
        If Me.grdMakro.SelectedRows.Count > 0 Then
            Try
                m_MakroHKZ = Me.grdMakro.SelectedRows(0).Cells.Item("HKZ").Value
                m_MakroNummer = Me.grdMakro.SelectedRows(0).Cells.Item("Makronummer").Value
                m_Bezeichnung01 = UtilString.NZ(Me.grdMakro.SelectedRows(0).Cells.Item("Bezeichnung01").Value)
                m_Bezeichnung02 = UtilString.NZ(Me.grdMakro.SelectedRows(0).Cells.Item("Bezeichnung02").Value)
                ' The image file name is looked up in Artikel_Bilder, where the macro number is
                ' matched against BestellNummer.
                m_MakroBild = UtilString.NZ(SqlConnector.DLookUp("Dateiname", "Artikel_Bilder", "HKZ='" & Replace(m_MakroHKZ, "'", "''") & "' AND BestellNummer='" & Replace(m_MakroNummer, "'", "''") & "'"))
                m_ZeilenNummer = 1
                NeuAngelegt = False
                ' The picture is loaded only when the path is non-empty and the file exists;
                ' otherwise the picture box is cleared and hidden.
                If Not (UtilString.IsStringLeer(m_MakroBild) OrElse FileSystem.FileExists(m_MakroBild) = False) Then
                    Dim Bild As New Bitmap(Trim(m_MakroBild))
                    Me.picMakro.Image = Bild
                    Me.picMakro.Visible = True
                Else
                    Me.picMakro.Image = Nothing
                    Me.picMakro.Visible = False
                End If

                Me.Neu_MakroNummer.Text = m_MakroNummer
                Me.Neu_Bez01.Text = m_Bezeichnung01
                Me.Neu_Bez02.Text = m_Bezeichnung02
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        Else
            Me.m_MakroHKZ = ""
            Me.m_MakroNummer = ""
        End If

    End Sub

    Private Sub grdMakroSetzen()
        ' The current number is saved so it can be restored after the header grid is reloaded and
        ' that macro can be selected again.
        Dim MakroNummerSave As String = ""
        If Not UtilString.IsStringLeer(Me.m_MakroNummer) Then
            MakroNummerSave = Me.m_MakroNummer
        End If

        ' Reloads the header grid for the display mode in MakroDatenAnzeigen (own macros by
        ' default, see Load).
        m_MakroFormCtrls.grd_MakroKopfSetzen(Me.grdMakro, Me.sqlRe_Makro, Me.BS_Makro, Me.bNavMakro, Me.MakroDatenAnzeigen)

        If Not UtilString.IsStringLeer(MakroNummerSave) Then
            Me.m_MakroNummer = MakroNummerSave
        End If


        ' If no number was saved the first row is selected. Otherwise the row whose MakroNummer
        ' matches is marked.
        If Me.grdMakro.Rows.Count > 0 Then
            If UtilString.IsStringLeer(MakroNummerSave) Then
                Me.grdMakro.Rows(0).Selected = True
            Else
                SharedFunktionen.ZeileInGridMarkieren(Me.grdMakro, "MakroNummer", Me.m_MakroNummer)
            End If
            If Me.grdMakro.SelectedRows.Count > 0 Then

                MakroMeberVarSetzen()
                ' During form loading the element grid is skipped here, because Load fills it
                ' itself right after.
                If Not Me.BeimLaden Then grdMakroElementeSetzen()
                Debug.Print("grdMakro Setzen")

            End If
        End If

        ' The macro number is part of the key used by the element update, so it is not editable in
        ' the grid.
        Me.grdMakro.Columns("Makronummer").ReadOnly = True

    End Sub

    ''' <summary>
    ''' Beim Laden des Formulars setzen
    ''' </summary>
    Private Sub Artikel_Makro_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The display mode is set to own macros before the selected row is read.
        Me.EigeneAnzeigen.Checked = True
        Me.MakroDatenAnzeigen = Artikel_FormularControls.MakroControlls.enumAnzeige.Eigene

        Me.picMakro.Visible = False
        MakroMeberVarSetzen()
        grdMakroElementeSetzen()

        Debug.Print("LOAD")


    End Sub

    ''' <summary>
    ''' Methode Bearbeiten eines Makro
    ''' </summary>
    Private Sub MakroBearbeiten()

        ' Scrolls the selected macro to the top first, so the list does not shift while the edit
        ' box is shown.
        Me.AktMaroZeileNachOben()
        Me.MakroBearbeitungsStatus = MakroStatus.Bearbeiten


        With Me
            .grpAnlegen.Text = "Makro bearbeiten"
            .Bearbeiten.Text = "Speichern"
            ' The number is locked because it identifies the macro rows that the save step
            ' updates.
            .Neu_MakroNummer.Enabled = False
            .Neu_MakroNummer.Text = m_MakroNummer
            .Neu_Bez01.Text = m_Bezeichnung01
            .Neu_Bez02.Text = m_Bezeichnung02
            .Neu_Bez01.Focus()
        End With

    End Sub

    ''' <summary>
    ''' Anlegen eines neuen Makro
    ''' </summary>
    Private Sub MakroAnlegen()
        ' Switching to Ansehen first and applying the status resets the form before the Anlegen
        ' state is entered.
        Me.MakroBearbeitungsStatus = MakroStatus.Ansehen
        Me.MakroBearbeitungsStatusSetzen(True)


        Me.MakroBearbeitungsStatus = MakroStatus.Anlegen
        ' Passing True hands empty keys to the element grid, so the new macro starts without
        ' elements.
        grdMakroElementeSetzen(True)
        With Me

            .grpAnlegen.Text = "Neues Makro anlegen - ESC => Abbruch"
            .Bearbeiten.Text = "Speichern"
            .Neu_MakroNummer.Enabled = True
            ' The input limits are 15 characters for the number, 28 for description 1 and 50 for
            ' description 2.
            .Neu_MakroNummer.MaxLength = 15
            .Neu_MakroNummer.Text = ""
            .Neu_Bez01.Text = ""
            .Neu_Bez01.MaxLength = 28
            .Neu_Bez02.Text = ""
            .Neu_Bez02.MaxLength = 50
            Me.Neu_MakroNummer.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Löschen eines Makro,
    ''' dient aber auch als Makros(Staplelöschung)
    ''' </summary>
    ''' <param name="MakroHKZ">Die Hauptkennzifere des Artikel</param>
    ''' <param name="Von_MakroNummer">Von_MakroNummer wen das löschen mehere Makro beifaltet soll als Staplelöschung</param>
    ''' <param name="Bis_MakroNummer">Bis_MakroNummer wen das löschen mehere Makro beifaltet soll als Staplelöschung</param>
    Private Sub MakroLöschen(Optional ByVal MakroHKZ As String = Nothing, _
                             Optional ByVal Von_MakroNummer As String = Nothing, _
                             Optional ByVal Bis_MakroNummer As String = Nothing)

        ' Under Option Compare Text this test is true both for Nothing and for an empty string,
        ' which selects the single-delete path.
        If MakroHKZ = Nothing Then


            ' This path needs at least one selected header row. It deletes by the member fields
            ' m_MakroHKZ and m_MakroNummer, not by the cell that is checked.
            If Not UtilString.IsStringLeer(Me.grdMakro.SelectedRows(0).Cells("MakroNummer").Value) Then
                If EvrovanMsgBox.Show("Möchten Sie die ausgewählte Makro löschen", EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "Makro") = EvrovanMsgBoxResult.EvrovanYes Then
                    Dim msgb As New MakroBearbeitungWinform
                    msgb.MakroLöschen(m_MakroHKZ, m_MakroNummer, Nothing)
                End If
            End If

        Else

            ' A batch delete runs only when both the from and to numbers are given; otherwise
            ' nothing is deleted.
            If Not UtilString.IsStringLeer(Bis_MakroNummer) AndAlso Not UtilString.IsStringLeer(Von_MakroNummer) Then
                If EvrovanMsgBox.Show("Möchten Sie die ausgewählten Makros löschen (Staplelöschen)", EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "Makro") = EvrovanMsgBoxResult.EvrovanYes Then
                    Dim msgb As New MakroBearbeitungWinform
                    msgb.MakroLöschen(MakroHKZ, Von_MakroNummer, Bis_MakroNummer)
                End If
            End If
        End If

        ' The header grid is reloaded in every case, even when the user answered no.
        grdMakroSetzen()
    End Sub
    ''' <summary>
    ''' Setzt die Zeile mit der af hochegklickten Zeile im Grid des Formulars als Oberste Zeile, welche angezeigt wird
    ''' </summary>
    Private Sub AktMaroZeileNachOben()
        ' Scrolls only when a row is selected and it is not already the first visible row.
        If Not Me.grdMakro.SelectedRows.Count = 0 AndAlso Not Me.grdMakro.FirstDisplayedScrollingRowIndex = Me.grdMakro.SelectedRows.Item(0).Index Then
            Me.grdMakro.FirstDisplayedScrollingRowIndex = Me.grdMakro.SelectedRows.Item(0).Index
        End If
    End Sub

    ''' <summary>
    ''' Setzt das Bild sichtbar oder unsichtbar und stellt den angeklickten Artikel im Gritd Oberste
    ''' </summary>
    Private Sub BildAnzeigen(ByVal Sichtbar As Boolean)
        'Erstmal die Aktie Zeile nach Oben nehem, sonnst kann das Grid biem herausnehem des Bildes sich verschieben
        AktMaroZeileNachOben()
        'Jetzt das Bild anzeigen
        Me.picMakro.Visible = Sichtbar
    End Sub

#Region "Sub's Popupmen Makro"
    ''' <summary>
    ''' Popupmen Makro Bild ausblenden
    ''' </summary>
    ''' <remarks>Wird momentan nur bei Popupmen im Makro Grid verwendet</remarks>
    Protected Sub popUp_Makro_Bildausblenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hides the macro picture; the selected row is first moved to the top.
        BildAnzeigen(False)
    End Sub

    ''' <summary>
    ''' Popupmen Makro Bild anzeigen
    ''' </summary>
    ''' <remarks>Wird momentan nur bei Popupmen im Makro Grid verwendet</remarks>
    Protected Sub popUp_Makro_Bildanzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the macro picture the same way as hiding it, after moving the selected row to the
        ' top.
        BildAnzeigen(True)
    End Sub

    ''' <summary>
    ''' PopupMen Makro Anlegen
    ''' </summary>
    ''' <remarks>Wird momentan nur bei Popupmen im Makro Grid verwendet</remarks>
    Protected Sub popUp_Makro_Anlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Starts creating a new macro from the header grid's context menu.
        MakroAnlegen()
    End Sub


#End Region

End Class
