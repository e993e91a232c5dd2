' Manages the product group, publisher, merger and delivery combo boxes on the article main-data
' page, keeping them in step with the first row of the main form's article binding source and with
' the m_Artikel object. Changing the product group or its index shows descriptions looked up by
' key and can write the new values into both places, optionally marking the group as blocked.
' Entering a publisher original value always marks the publisher as blocked. The shared
' m_BeimLaden flag stops these writes while it is set, and the combo lists are filled lazily the
' first time a box is entered.
Imports Belletra.Artikel.Reservierung
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Imports BelleTra.Artikel.Allgemein
Imports System.Drawing

Partial Public Class ArtikelDetailsHauptdaten
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm

#Region "Member"

#End Region

    ''' <summary>
    ''' Builds a suffix showing the product group as delivered. Any exception while reading that
    ''' field, such as a missing column, is swallowed, so the suffix is then empty.
    ''' </summary>
    Private Function getWarengruppeOrigText() As String
        Try
            If m_MainForm.bsArt.DataSource.Rows(0).Item("WarengruppeGeliefert") <> "" Then
                Return " (WarGr Orig: " & m_MainForm.bsArt.DataSource.Rows(0).Item("WarengruppeGeliefert") & ")"
            End If
        Catch ex As Exception

        End Try

        Return ""

    End Function

    Private Sub cmb_WarGr_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmb_WarGr.TextWurdeGeaendert
        Dim WarGr As String
        If cmb_WarGr.SelectedValue IsNot Nothing Then
            WarGr = cmb_WarGr.SelectedValue

            ' Bezeichnung holen
            Dim bezeichnung As String = ArtikelConnect.SqlConnector.DLookUp("Bezeichnung", "Warengruppen", "Warengruppe='" & WarGr.Replace("'", "''") & "'")
            ' The label joins the looked-up description with the delivered-group suffix, for
            ' example "Books (WarGr Orig: 12)".
            labelWarGrDesc.Text = bezeichnung & getWarengruppeOrigText()

            ' Writes happen only when the selection differs from the stored group, so selecting
            ' the value already stored (for example while the form is filled) changes nothing.
            If UtilString.NZ(m_MainForm.bsArt.DataSource.Rows(0).Item("Warengruppe"), "") <> WarGr Then
                WarengruppeBlockieren()
            End If
        Else
            labelWarGrDesc.Text = ""
        End If
    End Sub

    Private Sub cmb_WarGrIndex_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmb_WarGrIndex.TextWurdeGeaendert
        WarengruppeBlockieren()
    End Sub

    Private Sub cmb_WarGrIndex_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_WarGrIndex.SelectedValueChanged
        If cmb_WarGrIndex.SelectedValue IsNot Nothing Then
            Dim bezeichnung As String
            bezeichnung = ArtikelConnect.SqlConnector.DLookUp("Bezeichnung", "Artikel_WarGrIndex", "WarGrIndex='" & cmb_WarGrIndex.SelectedValue.Replace("'", "''") & "'")
            labelWarGrIndexDesc.Text = bezeichnung
        Else
            labelWarGrIndexDesc.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Copies both selected values from the combos into the bound row and m_Artikel, then sets the
    ''' blocked flag either directly or after asking the user.
    ''' </summary>
    Private Sub WarengruppeBlockieren()

        Dim grundWarGr As String

        Dim indexWarGr As String

            grundWarGr = cmb_WarGr.SelectedValue
            indexWarGr = cmb_WarGrIndex.SelectedValue

            ' When m_BeimLaden is already set, nothing is written. Setting it for the duration
            ' keeps other handlers that test the flag from acting on these writes.
            If Not m_BeimLaden Then

                m_BeimLaden = True
                ' Once a group is blocked, later combo changes are no longer stored here.
                If Not UtilBool.NZ(m_MainForm.bsArt.DataSource.Rows(0).Item("Warengruppe_Blockieren"), False) Then

                    m_MainForm.bsArt.DataSource.Rows(0).Item("Warengruppe") = grundWarGr
                    m_Artikel.Warengruppe = grundWarGr

                    m_Artikel.WarGrIndex = indexWarGr
                    m_MainForm.bsArt.DataSource.Rows(0).Item("WarGrIndex") = indexWarGr

                    ' In create mode the group is blocked without asking. Otherwise the block is
                    ' set only when the user picks "Blockieren" in the dialog.
                    If m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen OrElse EvrovanMsgBox.Show("Warengruppe für den Import.", EvrovanMsgBoxStyle.ButtonYesNo, "Blockieren", "Nicht blockieren", "ArtikelDetailsHauptdaten", "WarGrblockieren",
                                                       "Warengruppe Blockade") = EvrovanMsgBoxResult.EvrovanYes Then

                        m_MainForm.bsArt.DataSource.Rows(0).Item("Warengruppe_Blockieren") = True
                        m_Artikel.Warengruppe_Blockieren = True
                    End If

                End If

                m_BeimLaden = False

            End If

    End Sub

    Private Sub cmbAuslieferung_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbVerlagszusammenschluss.KeyPress, cmbAuslieferung.KeyPress

    End Sub

    Private Sub cmbVerlagszusammenschluss_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVerlagszusammenschluss.KeyDown, cmbAuslieferung.KeyDown

    End Sub

    ''' <summary>
    ''' Opens a modal generic table editor on the publisher history table, sorted by name in
    ''' descending order.
    ''' </summary>
    Private Sub cmd_VerlageBearbeiten_Click(sender As Object, e As EventArgs) Handles cmd_VerlageBearbeiten.Click
        Dim sqlcmd = SQLConnect.CreateSqlCommand()
        sqlcmd.CommandText = "SELECT * FROM Artikel_HistoryVerlage ORDER BY VerlagBez DESC"
        Dim frm As New AllgemeinTabellenDatenÄndern(sqlcmd)
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()

    End Sub

    Private Sub VerlagOrg_Changed()

        ' Empty text is ignored. Any non-empty text entered outside loading is stored and also
        ' sets Verlag_Blockieren to True.
        If Not UtilString.IsStringLeer(cmbVerlagOrg.Text) Then

            If m_BeimLaden = False Then
                m_MainForm.bsArt.DataSource.Rows(0).Item("Verlag_Org") = cmbVerlagOrg.Text
                m_Artikel.Verlag_Org = cmbVerlagOrg.Text

                m_MainForm.bsArt.DataSource.Rows(0).Item("Verlag_Blockieren") = True
                m_Artikel.Verlag_Blockieren = True
            End If
        End If
    End Sub

    Private Sub cmbVerlagOrg_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbVerlagOrg.TextWurdeGeaendert
        VerlagOrg_Changed()
    End Sub

    Private Sub imgVKBLockiert_Click(sender As Object, e As EventArgs) Handles imgVKBLockiert.Click
        EvrovanMsgBox.Show("Der VK dieses Artikels ist blockiert", EvrovanMsgBoxStyle.ButtonOKOnly)
    End Sub

    Private Sub CmbVerlagOrg_Enter(sender As Object, e As EventArgs) Handles cmbVerlagOrg.Enter
        ' The list is loaded only while the flag is False. The current text is saved first and put
        ' back afterwards, because reloading the list source can replace what the box shows.
        If Not m_loadVerlagOrgSource Then
            Dim org As String = UtilString.NZ(cmbVerlagOrg.Text)
            loadVerlagOrgSource()
            cmbVerlagOrg.Text = org
        End If
    End Sub

    Private Sub CmbVerlagszusammenschluss_Enter(sender As Object, e As EventArgs) Handles cmbVerlagszusammenschluss.Enter
        If Not m_loadVerlagSource Then
            Dim zus As String = UtilString.NZ(cmbVerlagszusammenschluss.Text)
            loadVerlagSource()
            cmbVerlagszusammenschluss.Text = zus
        End If
    End Sub

    Private Sub cmbVerlagszusammenschluss_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbVerlagszusammenschluss.TextWurdeGeaendert

        ' A negative SelectedIndex means the typed text matches no list entry. The box then goes
        ' back to the last accepted value held in m_Zusammenschluss. A valid entry becomes the new
        ' accepted value.
        If cmbVerlagszusammenschluss.SelectedIndex < 0 Then
            MsgBox("Dieser Zusammenschluss existiert nicht. Bitte verwenden Sie einen bereits angelegten Zusammenschluss.")
            cmbVerlagszusammenschluss.Text = m_Zusammenschluss
        Else
            m_Zusammenschluss = cmbVerlagszusammenschluss.Text
        End If

    End Sub

    Private Sub cmbAuslieferung_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbAuslieferung.TextWurdeGeaendert

        ' The same rule applies to deliveries: unknown text is replaced by m_Auslieferung, the
        ' last accepted value.
        If cmbAuslieferung.SelectedIndex < 0 Then
            MsgBox("Diese Auslieferung existiert nicht. Bitte verwenden Sie eine bereits angelegte Auslieferung.")
            cmbAuslieferung.Text = m_Auslieferung
        Else
            m_Auslieferung = cmbAuslieferung.Text
        End If

    End Sub


    Private Sub txt_NettoEK_Leave(sender As Object, e As EventArgs) Handles txt_NettoEK.Leave
        ' Leaving the net purchase price field always moves the focus to the selling price field.
        Me.txt_VK.Focus()
    End Sub

End Class
