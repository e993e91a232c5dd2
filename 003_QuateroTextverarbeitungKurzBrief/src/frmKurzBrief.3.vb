' Loads, binds, saves, locks and prints one short letter and its recipient rows on this form.
' DatenIn fills SqlReBrief or SqlReUser from a query and binds the form's fields once to
' m_FrmKurzbriefMain.BS_Brief or BS_User. Saving runs from cmdSpeichern through InDBSpeichern,
' which picks the letter type and calls Speichern; Speichern commits both binding sources, writes
' the letter before the recipient, links a newly created recipient to the letter and then
' refreshes the main form's grids. Speichern needs both SqlReBrief and SqlReUser to have been
' loaded by DatenIn. FelderSperren and FelderEntsperren switch the same set of controls between
' viewing and editing.
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Docbox.Allgemein

Partial Public Class frmKurzBrief
    Inherits EvrovanForm

#Region " Privates "


    ''' <summary>
    ''' Starts the print routine KurzBrief_Drucken through AccessApplication with the letter ID, the
    ''' chosen template number, the preview flag, a recipient count, the archive flag and the
    ''' recipient ID. With einzelDruck the count is always passed as 1, so only one recipient is
    ''' printed.
    ''' </summary>
    Public Sub Drucken(Vorschau As Boolean, Optional einzelDruck As Boolean = False)
        Dim templateWahl As Integer = cmbVorlage.evrovanVorlageNr
        ' Archiving defaults to on, and a preview never changes it, so previews pass True.
        Dim arch As Boolean = True
        Dim tmpID As Integer
        If Vorschau = False Then
            ' When confirmation is configured the user decides by dialog; otherwise the archiving
            ' setting alone can turn archiving off.
            If ELOArchivierungFragen Then
                'Abfrage ob man archivieren will?
                If EvrovanMsgBox.Show("Möchten Sie das aktuelle Dokument archivieren?", EvrovanMsgBoxStyle.ButtonYesNo, "Archivieren", "Nicht archivieren", "ELO Bestätigung") = EvrovanMsgBoxResult.EvrovanYes Then
                    arch = True
                Else
                    arch = False
                End If
            Else
                'Archivierungs-Settings anschauen
                If Not ELOArchivierungAktiv Then
                    arch = False
                End If
            End If
        End If
        Dim sqlEXI As New SqlClient.SqlCommand
        sqlEXI.Connection = SqlConnector.GetSqlCon
        ' Counts the recipient rows linked to this letter. For a letter with three recipients this
        ' gives 3, which is passed on as the count.
        sqlEXI.CommandText = "SELECT Count(BriefID) From KurzBriefUser WHERE BriefID = @BriefID"
        sqlEXI.Parameters.AddWithValue("@BriefID", txtID.Text)

        tmpID = sqlEXI.ExecuteScalar


        ' In test mode only a message is shown and nothing is printed.
        If IsTest Then
            MsgBox("Access starten!")
        Else
            Me.Cursor = Cursors.WaitCursor
            If Not einzelDruck Then
                ' Rows are counted even when einzelDruck ignores the result.
                AccessApplication.Run("KurzBrief_Drucken", txtID.Text, templateWahl, Vorschau, tmpID, arch, txtUserID.Text)
            Else
                AccessApplication.Run("KurzBrief_Drucken", txtID.Text, templateWahl, Vorschau, 1, arch, txtUserID.Text)
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Loads the query result for either the letter (brief = True) or the recipients and hands its
    ''' DataTable to bs. GebundenBrief and Gebunden make the field bindings be added only on the
    ''' first load. A second binding on the same control property would raise an error, which the
    ''' Try blocks in the binding methods would then show.
    ''' </summary>
    Public Sub DatenIn(strsql As String, bs As BindingSource, Optional brief As Boolean = False)

        If brief = True Then
            SqlReBrief = SqlConnector.GetDataEdit(strsql)
            If bs IsNot Nothing AndAlso SqlReBrief IsNot Nothing Then
                ' A failed load leaves bs untouched.
                bs.DataSource = SqlReBrief.DataTable
            End If

            If Not GebundenBrief Then
                FelderBindenBrief()
                GebundenBrief = True
            End If
        Else
            SqlReUser = Nothing
            SqlReUser = SqlConnector.GetDataEdit(strsql)
            If Not bs Is Nothing AndAlso Not SqlReUser Is Nothing Then
                bs.DataSource = SqlReUser.DataTable
            End If

            ' The bindings always point to m_FrmKurzbriefMain.BS_User, not to bs, so the fields
            ' only show this data when the caller passes that binding source.
            If Not Gebunden Then
                FelderBinden()
                Gebunden = True
            End If
        End If


        ' 01.01.1900 is the placeholder for an empty date, so it is shown as an empty field.
        If txtUnsereNachricht.Text = "01.01.1900" Then
            txtUnsereNachricht.Text = ""
        End If
        If txtIhreNachricht.Text = "01.01.1900" Then
            txtIhreNachricht.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Binds each recipient text box to its column in BS_User. Any error is only shown in a message
    ''' box, and the bindings added before it remain in place.
    ''' </summary>
    Public Sub FelderBinden()
        Try
            txtAnrede.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Anrede")
            txtName1.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Name1")
            txtName2.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Name2")
            txtName3.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Name3")
            txtzuHänden.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "zuHänden")
            txtStraße.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Straße")
            txtPLZ.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "PLZ")
            txtOrt.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Ort")
            txtLand.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Land")
            txtKundenNr.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "KundenNr")

            ' The Parse handler lets the control's parseInput convert the typed text before it is
            ' written back to IhreNachricht.
            Dim nbindingIhreN As New Binding("Text", m_FrmKurzbriefMain.BS_User, "IhreNachricht")
            AddHandler nbindingIhreN.Parse, AddressOf txtIhreNachricht.parseInput
            txtIhreNachricht.DataBindings.Add(nbindingIhreN)

            txtIZeichen.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "IhrZeichen")
            ' txtUserID carries the recipient's ID, which Speichern and Drucken read back as text.
            txtUserID.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "ID")
            txtFax.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Fax")
            txtTel.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "Tel")
            txteMail.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "eMail")
            txtGruppe.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_User, "KundenGr")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Binds the letter fields, including the rich-text body, to BS_Brief.
    ''' </summary>
    Public Sub FelderBindenBrief()
        Try
            Dim nbindingDatum As New Binding("Text", m_FrmKurzbriefMain.BS_Brief, "Datum")
            AddHandler nbindingDatum.Parse, AddressOf txtDatum.parseInput
            txtDatum.DataBindings.Add(nbindingDatum)
            ' txtSachbearbeiter and CBSachbearbeiter share the Sachbearbeiter column, so a value
            ' committed from one shows up in the other through the source.
            txtSachbearbeiter.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "Sachbearbeiter")
            txtBetreff.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "Betreff")
            txtRegieVorgang.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "RegieVorgang")
            txtProjektVorgang.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "ProjektVorgang")
            txtBestellVorgang.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "BestellVorgang")
            ' txtID carries the letter's ID, which Drucken and Speichern read back as text.
            txtID.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "BriefID")
            CBSachbearbeiter.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "Sachbearbeiter")
            txtUZeichen.DataBindings.Add("Text", m_FrmKurzbriefMain.BS_Brief, "UnserZeichen")
            Dim nbindingUnsereN As New Binding("Text", m_FrmKurzbriefMain.BS_Brief, "UnsereNachricht")
            AddHandler nbindingUnsereN.Parse, AddressOf txtUnsereNachricht.parseInput
            txtUnsereNachricht.DataBindings.Add(nbindingUnsereN)
            f.RTBEditor.DataBindings.Add("Rtf", m_FrmKurzbriefMain.BS_Brief, "RTF")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the letter first and then the recipient, because a new recipient row is linked to the
    ''' letter's ID afterwards. An empty or "0" ID marks a new record. For example, with txtID ""
    ''' and txtUserID "", the identity values 57 and 12 are read back, tmpID becomes "57" and
    ''' recipient 12 gets BriefID 57.
    ''' </summary>
    Public Sub Speichern(Optional OhneGridAktualisieren As Boolean = False, Optional Typ As KurzBriefTyp = KurzBriefTyp.Adressen, Optional ByVal VorgangsNr As String = "", Optional ByVal KdNr As Integer = Nothing)
        Me.Cursor = Cursors.WaitCursor
        Dim UserID As String
        Dim tmpID As String = txtID.Text
        Dim briefID As String = ""
        UserID = txtUserID.Text
        FelderSchreiben(Me)
        m_FrmKurzbriefMain.UserGridCollapsed = True
        ' EndEdit commits pending control edits into the DataTable; without it SaveChanges would
        ' miss the last typed values.
        m_FrmKurzbriefMain.BS_Brief.EndEdit()
        SqlReBrief.DataTable = m_FrmKurzbriefMain.BS_Brief.DataSource
        SqlReBrief.SaveChanges()


        Dim sql As New SqlClient.SqlCommand
        sql.Connection = SqlConnector.GetSqlCon
        ' Reads the identity value generated by the insert just saved.
        sql.CommandText = "SELECT BriefID = @@IDENTITY From KurzBriefBrief"
        Dim dt As DataTable = SqlConnector.GetData(sql)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then briefID = UtilInt.NZ(dt.Rows(0)("BriefID"))

        ' A new letter that yielded no identity value stops the save before the recipient is
        ' written.
        If tmpID = "0" Or tmpID = "" Then
            If briefID = "" Then
                MsgBox("Speichern hat nicht geklappt..")
                Exit Sub

            End If
        End If

        ' The recipient is saved second for the same reason as the letter: EndEdit first, then
        ' SaveChanges.
        m_FrmKurzbriefMain.BS_User.EndEdit()
        SqlReUser.DataTable = m_FrmKurzbriefMain.BS_User.DataSource
        SqlReUser.SaveChanges()


        'Wenn die userid leer oder 0 ist dann wurde der Datensatz Neu angelegt-->ID auslesen 
        If UserID = "0" Or UserID = "" Then

            Dim sql2 As New SqlClient.SqlCommand
            sql2.Connection = SqlConnector.GetSqlCon
            sql2.CommandText = "SELECT ID = @@IDENTITY From KurzBriefUser"
            Dim dt2 As System.Data.DataTable = SqlConnector.GetData(sql2)
            If Not dt2 Is Nothing AndAlso dt2.Rows.Count > 0 Then
                UserID = UtilInt.NZ(dt2.Rows(0)("ID"))
            End If

            txtUserID.Text = UserID
            'BriefID der Datensätze in der User-Tabelle in Abhängigkeit zu dem Brief einfügen 
            If tmpID = briefID = False Then
                tmpID = briefID
            End If

            Dim sql3 As New SqlClient.SqlCommand
            sql3.Connection = SqlConnector.GetSqlCon
            sql3.CommandText = "UPDATE KurzBriefUser SET BriefID = @BriefID WHERE ID = @ID"
            sql3.Parameters.AddWithValue("@BriefID", tmpID)
            sql3.Parameters.AddWithValue("@ID", UserID)
            sql3.ExecuteNonQuery()

            ' Reloads the recipient fields so they show the newly created row.
            RefreshUserFelder()
        End If


        'In Briefe via Gridclick aufrufen
        m_FrmKurzbriefMain.SetGridUser(tmpID)

        ' The letter ID is kept so the grid can find the letter again after it is reloaded.
        SuchWertGridNeu = txtID.Text
        'Nach Speichern ist das Dokment nicht mehr verändert
        f.propVerändert = False
        ' The letter grid is reloaded only when it is empty or nachspeichernakt asks for it; the
        ' search box is cleared first so the reload is not filtered. Afterwards the saved letter's
        ' row is selected. With OhneGridAktualisieren the current search is run again instead.
        If OhneGridAktualisieren = False Then
            If m_FrmKurzbriefMain.GridBriefe.RowCount = 0 OrElse m_FrmKurzbriefMain.nachspeichernakt = True Then
                'Neuladen falls ein entsprechender Datensatz zugefügt oder geändert wurde auf dem aktuellen Vorgang
                m_FrmKurzbriefMain.txtBriefSuche.Text = ""
                m_FrmKurzbriefMain.GridBrief2(Typ, VorgangsNr, KdNr)
                m_FrmKurzbriefMain.nachspeichernakt = False
            End If

            m_FrmKurzbriefMain.ZeileSuchenMakierenBrief(tmpID)
        Else
            m_FrmKurzbriefMain.SucheAusfuehren()
        End If

        ' The recipient grid is expanded again only when it has more than one row.
        If m_FrmKurzbriefMain.EvrovanDataGridViewKurzBrief.RowCount > 1 Then
            m_FrmKurzbriefMain.UserGridCollapsed = False
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Persists both grids' layout options, captures the customer number and the three Vorgang
    ''' numbers, and lets richtigerTyp set the type. It then calls Speichern with the matching
    ''' Vorgang number, or with the customer number for addresses. SuchParameter is set after the
    ''' save and names the field that identifies the letter's context. SpeichernClick is True only
    ''' for the duration of the save.
    ''' </summary>
    Public Sub InDBSpeichern()
        SpeichernClick = True


        m_FrmKurzbriefMain.GridBriefe.SaveOptions()
        m_FrmKurzbriefMain.EvrovanDataGridViewKurzBrief.SaveOptions()

        AN = UtilInt.NZ(Me.txtKundenNr.Text)
        BeN = Me.txtBestellVorgang.Text
        ReN = Me.txtRegieVorgang.Text
        PrN = Me.txtProjektVorgang.Text
        m_FrmKurzbriefMain.richtigerTyp()

        Select Case m_FrmKurzbriefMain.typ
            Case KurzBriefTyp.Bestellwesen
                Speichern(typ:=KurzBriefTyp.Bestellwesen, VorgangsNr:=BeN)
                SuchParameter = "BeVorgang"

            Case KurzBriefTyp.Projekt
                Speichern(typ:=KurzBriefTyp.Projekt, VorgangsNr:=PrN)
                SuchParameter = "PrVorgang"

            Case KurzBriefTyp.Regie
                Speichern(typ:=KurzBriefTyp.Regie, VorgangsNr:=ReN)
                SuchParameter = "ReVorganng"

            Case Else
                Speichern(typ:=KurzBriefTyp.Adressen, KdNr:=AN)
                ' A group value of 1 selects the customer number as the search field; any other
                ' group value selects PNr.
                If Me.txtGruppe.Text = 1 Then
                    SuchParameter = "KuNr"
                Else
                    SuchParameter = "PNr"
                End If

        End Select


        SpeichernClick = False

    End Sub
    ''' <summary>
    ''' Same sequence as the parameterless overload, but passes OhneGridAkt on as
    ''' OhneGridAktualisieren so the grids can be refreshed by rerunning the search instead.
    ''' </summary>
    Public Sub InDBSpeichern(ByVal OhneGridAkt As Boolean)
        SpeichernClick = True


        m_FrmKurzbriefMain.GridBriefe.SaveOptions()
        m_FrmKurzbriefMain.EvrovanDataGridViewKurzBrief.SaveOptions()

        AN = UtilInt.NZ(Me.txtKundenNr.Text)
        BeN = Me.txtBestellVorgang.Text
        ReN = Me.txtRegieVorgang.Text
        PrN = Me.txtProjektVorgang.Text
        m_FrmKurzbriefMain.richtigerTyp()

        Select Case m_FrmKurzbriefMain.typ
            Case KurzBriefTyp.Bestellwesen
                Speichern(OhneGridAkt, typ:=KurzBriefTyp.Bestellwesen, VorgangsNr:=BeN)
                SuchParameter = "BeVorgang"

            Case KurzBriefTyp.Projekt
                Speichern(OhneGridAkt, typ:=KurzBriefTyp.Projekt, VorgangsNr:=PrN)
                SuchParameter = "PrVorgang"

            Case KurzBriefTyp.Regie
                Speichern(OhneGridAkt, typ:=KurzBriefTyp.Regie, VorgangsNr:=ReN)
                SuchParameter = "ReVorganng"

            Case Else
                Speichern(OhneGridAkt, typ:=KurzBriefTyp.Adressen, KdNr:=AN)
                If Me.txtGruppe.Text = 1 Then
                    SuchParameter = "KuNr"
                Else
                    SuchParameter = "PNr"
                End If

        End Select

        SpeichernClick = False

    End Sub
    Public Sub cmdSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSpeichern.Click


        InDBSpeichern()
    End Sub
    ''' <summary>
    ''' Switches to view mode: sets bearbeiten to False, makes every field read-only, disables both
    ''' combo boxes and labels the button for editing. This list of controls must stay identical to
    ''' the one in FelderEntsperren, or a field will stay editable after locking.
    ''' </summary>
    Public Sub FelderSperren()
        bearbeiten = False
        txtAnrede.ReadOnly = True
        txtKundenNr.ReadOnly = True
        txtName1.ReadOnly = True
        txtName2.ReadOnly = True
        txtName3.ReadOnly = True
        txtzuHänden.ReadOnly = True
        txtStraße.ReadOnly = True
        txtLand.ReadOnly = True
        txtPLZ.ReadOnly = True
        txtOrt.ReadOnly = True
        txtUZeichen.ReadOnly = True
        txtIZeichen.ReadOnly = True
        txtUnsereNachricht.ReadOnly = True
        txtIhreNachricht.ReadOnly = True
        txtSachbearbeiter.ReadOnly = True
        txtDatum.ReadOnly = True
        txtBetreff.ReadOnly = True
        txtFax.ReadOnly = True
        txtTel.ReadOnly = True
        txteMail.ReadOnly = True
        f.RTBEditorReadOnly(True)
        CBSachbearbeiter.Enabled = False
        CBGruppe.Enabled = False
        txtRegieVorgang.ReadOnly = True
        txtBestellVorgang.ReadOnly = True
        txtProjektVorgang.ReadOnly = True
        cmdBearbeiten.Text = "Bearbeiten"
        FunktionBearbeiten()

    End Sub
    ''' <summary>
    ''' Mirror of FelderSperren for edit mode; the button then offers a switch back to viewing.
    ''' </summary>
    Public Sub FelderEntsperren()
        bearbeiten = True
        txtAnrede.ReadOnly = False
        txtKundenNr.ReadOnly = False
        txtName1.ReadOnly = False
        txtName2.ReadOnly = False
        txtName3.ReadOnly = False
        txtzuHänden.ReadOnly = False
        txtStraße.ReadOnly = False
        txtLand.ReadOnly = False
        txtPLZ.ReadOnly = False
        txtOrt.ReadOnly = False
        txtUZeichen.ReadOnly = False
        txtIZeichen.ReadOnly = False
        txtUnsereNachricht.ReadOnly = False
        txtIhreNachricht.ReadOnly = False
        txtSachbearbeiter.ReadOnly = False
        txtDatum.ReadOnly = False
        txtBetreff.ReadOnly = False
        txtFax.ReadOnly = False
        txtTel.ReadOnly = False
        txteMail.ReadOnly = False
        f.RTBEditorReadOnly(False)
        CBSachbearbeiter.Enabled = True
        CBGruppe.Enabled = True
        txtRegieVorgang.ReadOnly = False
        txtBestellVorgang.ReadOnly = False
        txtProjektVorgang.ReadOnly = False
        cmdBearbeiten.Text = "Ansehen"
        FunktionSpeichern()


    End Sub
    ''' <summary>
    ''' Toggles between the two modes based on bearbeiten, so each button click flips the state.
    ''' </summary>
    Public Sub FelderBearbeiten()

        If bearbeiten = False Then
            FelderEntsperren()
        Else
            FelderSperren()
        End If
    End Sub
    Public Sub cmdBearbeiten_Click(sender As Object, e As EventArgs) Handles cmdBearbeiten.Click
        FelderBearbeiten()
    End Sub
    ''' <summary>
    ''' Starts a new record through adrSuchenFormat with fixed arguments.
    ''' </summary>
    Public Sub Anlegen()

        adrSuchenFormat(False, True, False, 0)

    End Sub


#End Region

End Class
