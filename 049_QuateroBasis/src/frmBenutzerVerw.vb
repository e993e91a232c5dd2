' Manages program users, which are the rows of pm_Ressourcen with IstProgBenutzer=1. The
' constructor fills the employee and mandant pickers. Load binds the grid, the navigator and the
' detail fields to one BindingSource over the editable table kept in SqlRe. Edits flow through the
' bindings into that table, and Speichern writes them back, so deleting, saving a new user and
' changing a password all end with Speichern. New-user mode is marked by btnBenutzerSpeichern
' being visible: the add button sets it, BenutzerSpeichern clears it, and several handlers branch
' on it.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class frmBenutzerVerw

    ''' <summary>
    ''' Editable result of LoadData, replaced on every reload; Speichern writes through it, so
    ''' LoadData must run before any save.
    ''' </summary>
    Private SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Name as it was when txtBezeichnung got focus, put back when an edit collides with an
    ''' existing name.
    ''' </summary>
    Private m_LastBenutzerName As String

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        LoadFormular()

        ' With a single number range the mandant picker is hidden, but its binding to the Mandant
        ' column is still added in LoadData.
        If Not Nummernkreise.MehrereNummernkreiseAktiviert Then
            Me.lblMandant.Visible = False
            Me.cmbMandant.Visible = False
        End If

    End Sub
    Private Sub frmBenutzerVerw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Without the edit right the user fields are disabled and a notice is shown, yet the grid
        ' is still loaded and shown.
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Benutzer_bearbeiten, False) Then
            Me.FelderEnabledSetzen("BenutzerFelder", False)
            Me.lblBerechtigung.Visible = True
        End If

        LoadData()

    End Sub
    Private Sub frmBenutzerVerw_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' With saving enabled and a new user pending, an empty name drops the row with a notice,
        ' and a duplicate name makes BenutzerSpeichern return False; both exits skip the final
        ' Speichern.
        If MyBase.VorgabeFormSaveValues Then
            If Me.btnBenutzerSpeichern.Visible Then
                If UtilString.IsStringLeer(Me.txtBezeichnung.Text) Then
                    MsgBox("Sie sind gerade dabei gewesen einen Benutzer anzulegen." & vbCrLf & "Letzte Änderungen werden verworfen!", vbInformation, "Hinweis")
                    Exit Sub
                Else
                    If Not Me.BenutzerSpeichern() Then Exit Sub
                End If
            End If
        End If

        If MyBase.VorgabeFormSaveValues Then Speichern()

    End Sub

#Region " Laden und Speichern "

    Private Sub LoadFormular()

        ' The leading NULL row gives an empty choice, so a user may have no employee; only
        ' addresses of Gruppe 4 are offered.
        Me.cmbAngestellter.DataSource = DbConnect.SqlConnector.GetData("SELECT NULL As Nummer, '' As Name1 UNION ALL SELECT Nummer, Name1 FROM Adressen WHERE Gruppe=4 ORDER BY Nummer")
        Me.cmbAngestellter.DisplayMember = "Name1"
        Me.cmbAngestellter.ValueMember = "Nummer"

        ' Mandant 0 with an empty label serves as the no-mandant choice.
        Me.cmbMandant.DataSource = DbConnect.SqlConnector.GetData(" SELECT 0 AS [Mandant], '' AS [Bezeichnung]  UNION ALL  SELECT [Mandant], [Bezeichnung] FROM [Nummernkreise] ")
        Me.cmbMandant.DisplayMember = "Bezeichnung"
        Me.cmbMandant.ValueMember = "Mandant"

    End Sub
    Private Sub LoadData()

        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT RessourceID, Bezeichnung, AngestelltenNr, PersonalNr, IstProgBenutzer, Mandant FROM pm_Ressourcen WHERE IstProgBenutzer=1 ORDER BY RessourceID ")
        ' Rows added through the navigator default to IstProgBenutzer=1, so they still match this
        ' query's filter after a save and reload.
        SqlRe.DataTable.Columns("IstProgBenutzer").DefaultValue = 1
        bsBenutzer.DataSource = SqlRe.DataTable
        Me.grdBenutzer.DataSource = bsBenutzer
        Me.grdBenutzer.Columns("RessourceID").Visible = False
        Me.grdBenutzer.Columns("AngestelltenNr").Visible = False
        Me.grdBenutzer.Columns("PersonalNr").Visible = False
        Me.grdBenutzer.Columns("IstProgBenutzer").Visible = False
        Me.grdBenutzer.Columns("Mandant").Visible = False
        bNavBenutzer.BindingSource = bsBenutzer

        ' Bindings are added only on the first load; later reloads only swap the BindingSource's
        ' DataSource, and the existing bindings follow it.
        If Me.txtBezeichnung.DataBindings.Count <= 0 Then
            ' Bei neuem Datenbezug auf bestehende und auf die Daten bezogene Control's neu binden
            Me.txtRessourceID.DataBindings.Add("Text", bsBenutzer, "RessourceID")
            Me.txtBezeichnung.DataBindings.Add("Text", bsBenutzer, "Bezeichnung")
            Me.cmbAngestellter.DataBindings.Add("SelectedValue", bsBenutzer, "AngestelltenNr")
            Me.cmbMandant.DataBindings.Add("SelectedValue", bsBenutzer, "Mandant")
            Me.txtPasswortAnsicht.DataBindings.Add("Text", bsBenutzer, "PersonalNr")
        End If

        SetBezeichnungStatus()

    End Sub

    Private Sub Speichern()

        ' EndEdit commits the pending row edit into the table; without it the last typed change
        ' would not reach SaveChanges.
        bsBenutzer.EndEdit()
        SqlRe.DataTable = bsBenutzer.DataSource
        SqlRe.SaveChanges()

    End Sub

#End Region

    Private Sub btnPasswortÄndernStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasswortÄndernStarten.Click
        Me.txtAltesPwd.Text = ""
        Me.txtNeuesPwd.Text = ""
        Me.txtNeuesPwdBestätigung.Text = ""
        Me.lblMeldung.Visible = False
        Me.grpPasswortÄndern.Visible = True
    End Sub

    Private Sub btnPasswortÄndernDurchführen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasswortÄndernDurchführen.Click
        If Me.grdBenutzer.SelectedRows.Count > 0 Then
            ' The old password is accepted if its Incode value equals the stored PersonalNr, or,
            ' on the row named Administrator, if a fixed fallback word is typed in any letter
            ' case.
            If UtilString.NZ(Me.grdBenutzer.SelectedRows(0).Cells("PersonalNr").Value) = UtilString.Incode(Me.txtAltesPwd.Text) OrElse _
               (UtilString.NZ(Me.grdBenutzer.SelectedRows(0).Cells("Bezeichnung").Value) = "Administrator" AndAlso Me.txtAltesPwd.Text.ToUpper = "PROFI") Then
                ' On a match the encoded new value goes into txtPasswortAnsicht, whose binding
                ' carries it to PersonalNr before Speichern writes it.
                If UtilString.Incode(Me.txtNeuesPwd.Text) = UtilString.Incode(Me.txtNeuesPwdBestätigung.Text) Then
                    Me.txtPasswortAnsicht.Text = UtilString.Incode(Me.txtNeuesPwd.Text)
                    Speichern()
                Else
                    Me.lblMeldung.Text = "Passwort ungleich Passwortbestätigung!"
                    Me.lblMeldung.Visible = True
                    Exit Sub
                End If
            Else
                Me.lblMeldung.Text = "Falsches Passwort!"
                Me.lblMeldung.Visible = True
                Exit Sub
            End If
        End If

        ' Reached after a successful change, or when no grid row is selected; in that case the
        ' panel just closes and nothing changes.
        Me.lblMeldung.Visible = False
        Me.grpPasswortÄndern.Visible = False
    End Sub

    ''' <summary>
    ''' Enters new-user mode: the password field becomes directly editable, and saving needs the
    ''' explicit button.
    ''' </summary>
    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click
        Me.btnPasswortÄndernStarten.Visible = False
        Me.btnBenutzerSpeichern.Visible = True
        Me.grpPasswortÄndern.Visible = False
        Me.txtPasswortAnsicht.ReadOnly = False
        bsBenutzer.AddNew()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Me.grpPasswortÄndern.Visible = False
        ' Only stored rows are deleted; a detached or newly added current row falls through and
        ' nothing happens.
        If DirectCast(bsBenutzer.Current, DataRowView).Row.RowState <> DataRowState.Detached AndAlso _
            DirectCast(bsBenutzer.Current, DataRowView).Row.RowState <> DataRowState.Added Then
            If UtilString.NZ(Me.txtBezeichnung.Text) = "Administrator" Then
                ' Ein Administrator kann nur gelöscht werden, wenn es mehr als einen Administrator gibt.
                If DbConnect.SqlConnector.DCount("Bezeichnung", "pm_Ressourcen", "Bezeichnung='Administrator'") = 1 Then
                    MsgBox("Sie können den Administrator nicht löschen!", vbInformation, "Hinweis")
                    Exit Sub
                End If
            End If

            If EvrovanMsgBox.Show("Den gewählten Benutzer wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, _
                               "Löschen", "Nicht löschen", _
                               "BenutzerVerw", "BenutzerLöschen") = EvrovanMsgBoxResult.EvrovanYes Then

                ' Access rights are removed before the row, using the ID in the hidden
                ' txtRessourceID.
                ZugriffRecht.DeleteZugriffsRechteFürBenutzer(UtilInt.NZ(Me.txtRessourceID.Text))

                bsBenutzer.RemoveCurrent()
                Speichern()
            End If
        End If
    End Sub

    Private Sub btnBenutzerSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBenutzerSpeichern.Click
        BenutzerSpeichern()
    End Sub

    Private Function BenutzerSpeichern() As Boolean

        ' A name already in use stops the save with False, which the close handler relies on.
        If ProgBenutzer.IsBenutzernameVergeben(Me.txtBezeichnung.Text) Then
            MsgBox("Der Benutzername " & Me.txtBezeichnung.Text & " ist bereits vergeben!", vbExclamation, "Hinweis")
            Return False
        End If

        ' The new ID must be set before Speichern writes the row, and AddZugriffsRechteFürBenutzer
        ' then uses that same ID.
        SetNextRessID()

        Speichern()

        ZugriffRecht.AddZugriffsRechteFürBenutzer(UtilInt.NZ(Me.txtRessourceID.Text))

        Me.btnBenutzerSpeichern.Visible = False
        Me.btnPasswortÄndernStarten.Visible = True
        Me.txtPasswortAnsicht.ReadOnly = True
        ' Reloading refreshes SqlRe and the grid after the insert; new-user mode was already left
        ' just above.
        LoadData()

        Return True

    End Function

    Private Sub txtPasswortAnsicht_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasswortAnsicht.TextDurchEingabeGeaendert
        ' Typed text is replaced by its Incode value, so the bound PersonalNr never holds the
        ' typed password; empty text is left as is.
        If Not UtilString.IsStringLeer(Me.txtPasswortAnsicht.Text) Then
            Me.txtPasswortAnsicht.Text = UtilString.Incode(Me.txtPasswortAnsicht.Text)
        End If
    End Sub

    Private Sub btnPwdÄndernAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPwdÄndernAbbrechen.Click
        Me.grpPasswortÄndern.Visible = False
    End Sub

    Private Sub SetNextRessID()

        ' The next ID is the highest RessourceID of all pm_Ressourcen rows, not only program
        ' users, plus one; a maximum of 17 gives 18.
        Dim I As Integer = DbConnect.SqlConnector.DMax("RessourceID", "pm_Ressourcen", "")
        I += 1
        ' The box is made visible while its Text is set and hidden again right after.
        Me.txtRessourceID.Visible = True
        Me.txtRessourceID.Text = I
        Me.txtRessourceID.Visible = False

    End Sub

    Private Sub txtBezeichnung_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBezeichnung.GotFocus
        ' Benutzername speichern
        m_LastBenutzerName = Me.txtBezeichnung.Text
    End Sub

    Private Sub txtBezeichnung_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBezeichnung.TextDurchEingabeGeaendert
        ' Only while editing an existing user; for a new user the duplicate check runs in
        ' BenutzerSpeichern.
        If Not Me.btnBenutzerSpeichern.Visible Then ' kein neuer Benutzer, also bearbeitung
            If ProgBenutzer.IsBenutzernameVergeben(Me.txtBezeichnung.Text) Then
                MsgBox("Der Benutzername " & Me.txtBezeichnung.Text & " ist bereits vergeben!", vbExclamation, "Hinweis")
                ' Puts back the name from focus time and returns focus so the user can enter
                ' another name.
                Me.txtBezeichnung.Text = m_LastBenutzerName
                Me.txtBezeichnung.Focus()
            End If
        End If
    End Sub

    Private Sub bsBenutzer_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsBenutzer.CurrentChanged
        SetBezeichnungStatus()
    End Sub

    ''' <summary>
    ''' Runs after each load and on each change of current row; a user named Administrator gets a
    ''' locked name field, any other user an editable one.
    ''' </summary>
    Private Sub SetBezeichnungStatus()

        If UtilString.NZ(Me.txtBezeichnung.Text) = "Administrator" Then
            Me.txtBezeichnung.Enabled = False
        Else
            Me.txtBezeichnung.Enabled = True
        End If

    End Sub

End Class
