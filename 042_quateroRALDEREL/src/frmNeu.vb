' Provides a modal editor for the four-level hierarchy Kapitel, Baugruppe, Bauelement and Leistung
' held in the RALDEREL tables. A caller sets the key properties from the top level down, then
' calls ShowDialog with a mode. SetEditMode enables the fields of the one level being worked on
' and lays out the form. AddEventHandlers then wires cmdNeueID, cmdNeueLeistungID and btnOK to the
' handlers for that mode. The ID handlers propose the next key as the current maximum under the
' same parents plus one, and the OK handlers pass the text box values to the clsRALDEREL classes;
' after a successful add the form reconfigures itself for the matching edit mode.
Imports Quatero.Basis

Public Class frmNeu
    ''' <summary>
    ''' Each level has an Add and an Edit mode; SetEditMode and AddEventHandlers branch on these
    ''' values to pick the enabled controls and the handler that btnOK runs.
    ''' </summary>
    Public Enum TypDialogModus
        KapitelAdd
        KapitelEdit
        BaugruppeAdd
        BaugruppeEdit
        BauelementAdd
        BauelementEdit
        LeistungAdd
        LeistungEdit
    End Enum

    ''' <summary>
    ''' UpdateLeistung reads its parent keys from these three fields instead of the text boxes, so a
    ''' caller editing a Leistung must set them as well as the ID properties.
    ''' </summary>
    Friend KapitelTeilID As Integer

    Friend BaugruppeTeilID As Integer

    Friend BauelementTeilID As Integer

    Public blnOK As Boolean = False
    Public lngEbene As Long


    ''' <summary>
    ''' The setter writes the ID into the text box and reloads the name from RALDEREL_tabKapitel;
    ''' the getter converts the text back to Integer, so it throws if the box is empty or not
    ''' numeric.
    ''' </summary>
    Public Property Kapitel_ID() As Integer
        Get
            Return KapitelID.Text
        End Get
        Set(ByVal value As Integer)
            KapitelID.Text = value
            KapitelName.Text = Datenbank.SqlConnect.DLookUp("KapitelName", "RALDEREL_tabKapitel", "KapitelID=" & Kapitel_ID)
        End Set
    End Property

    ''' <summary>
    ''' The name lookup also filters on Kapitel_ID, so Kapitel_ID has to be set before this property
    ''' or the name is searched under the wrong parent.
    ''' </summary>
    Public Property Baugruppe_ID() As Integer
        Get
            Return BaugruppeID.Text
        End Get
        Set(ByVal value As Integer)
            BaugruppeID.Text = value
            BaugruppeName.Text = Datenbank.SqlConnect.DLookUp("BaugruppeName", "RALDEREL_tabBaugruppe", "FID_KapitelID=" & Kapitel_ID & " AND BaugruppeID=" & Baugruppe_ID)
        End Set
    End Property

    ''' <summary>
    ''' The lookup uses Kapitel_ID and Baugruppe_ID, so both must already hold the parents of this
    ''' Bauelement.
    ''' </summary>
    Public Property Bauelement_ID() As Integer
        Get
            Return BauelementID.Text
        End Get
        Set(ByVal value As Integer)
            BauelementID.Text = value
            BauelementName.Text = Datenbank.SqlConnect.DLookUp("BauelementName", "RALDEREL_tabBauelement", "FID_KapitelID=" & Kapitel_ID & " AND FID_BaugruppeID=" & Baugruppe_ID & " AND BauelementID=" & Bauelement_ID)
        End Set
    End Property

    ''' <summary>
    ''' All three parent properties take part in the lookup and must be set before the Leistung ID.
    ''' </summary>
    Public Property Leistung_ID() As Integer
        Get
            Return LeistungID.Text
        End Get
        Set(ByVal value As Integer)
            LeistungID.Text = value
            LeistungName.Text = Datenbank.SqlConnect.DLookUp("LeistungText", "RALDEREL_tabLeistung", "FID_KapitelID=" & Kapitel_ID & " AND FID_BaugruppeID=" & Baugruppe_ID & " AND FID_BauelementID=" & Bauelement_ID & " AND LeistungID=" & Leistung_ID)
        End Set
    End Property
    ''' <summary>
    ''' Runs on every show and again after each successful add, so it sets enabled state, layout and
    ''' handlers for the whole form each time rather than changing only part of it.
    ''' </summary>
    Sub SetEditMode(Modus As TypDialogModus)
        KapitelID.Enabled = (Modus = TypDialogModus.KapitelAdd OrElse Modus = TypDialogModus.KapitelEdit)
        KapitelName.Enabled = KapitelID.Enabled
        BaugruppeID.Enabled = (Modus = TypDialogModus.BaugruppeAdd OrElse Modus = TypDialogModus.BaugruppeEdit)
        BaugruppeName.Enabled = BaugruppeID.Enabled
        BauelementID.Enabled = (Modus = TypDialogModus.BauelementAdd OrElse Modus = TypDialogModus.BauelementEdit)
        BauelementName.Enabled = BauelementID.Enabled
        ' Only the Leistung modes use the Leistungsdaten group; in LeistungEdit the ID and text
        ' stay locked while Lohnminuten, Ausführung and Zyklus stay editable.
        If Modus = TypDialogModus.LeistungAdd OrElse Modus = TypDialogModus.LeistungEdit Then
            LeistungID.Enabled = (Modus = TypDialogModus.LeistungAdd)
            LeistungName.Enabled = LeistungID.Enabled
            Lohnminuten.Enabled = True
            Ausführung.Enabled = Lohnminuten.Enabled
            Zyklus.Enabled = Lohnminuten.Enabled
            ' A new Leistung gets a proposed ID at once, computed from the three parent IDs
            ' already in their text boxes.
            If Modus = TypDialogModus.LeistungAdd Then NeueLeistungIDErzeugen(Nothing, Nothing)
            With Zyklus
                ' ZyklusID is later cast straight to clsRALDERELDatenzugriff.TypZyklus, so the table's
                ' IDs must match the enum values.
                .DataSource = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT * FROM RALDEREL_tabZyklus ORDER BY ZyklusID")
                .ValueMember = "ZyklusID"
                .DisplayMember = "Bezeichnung"
            End With
            With Ausführung
                ' The Ausführung choices are the distinct values that have at least one row with a
                ' nonzero IstGrundwert in the Lohnminuten table.
                .DataSource = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT Ausführung FROM RALDEREL_tabLeistungLohnminuten WHERE IstGrundwert<>0 GROUP BY Ausführung")
                .ValueMember = "Ausführung"
                .DisplayMember = "Ausführung"
            End With
        Else
            ' Other modes hide the group, move the buttons up under BauelementName and shrink the
            ' form; with BauelementName.Bottom at 120 and a button height of 23, the buttons land
            ' at Top 125 and the form becomes 125 + 23 + 50 = 198 high.
            GroupLeistungsdaten.Visible = False
            GroupLeistungsdaten.Top = 5
            btnAbbruch.Top = BauelementName.Bottom + 5
            btnOK.Top = btnAbbruch.Top
            Me.Height = btnOK.Bottom + 50
        End If

        ' In each Add mode the single cmdNeueID button is shown, the name of the level being added
        ' is cleared, and the button is moved next to that name.
        Select Case Modus
            Case TypDialogModus.KapitelAdd
                cmdNeueID.Visible = True
                KapitelName.Text = ""
                AllignNeueIDButton(KapitelName)

            Case TypDialogModus.BaugruppeAdd
                cmdNeueID.Visible = True
                BaugruppeName.Text = ""
                AllignNeueIDButton(BaugruppeName)
            Case TypDialogModus.BauelementAdd
                cmdNeueID.Visible = True
                BauelementName.Text = ""
                AllignNeueIDButton(BauelementName)
            Case TypDialogModus.LeistungAdd
                cmdNeueID.Visible = True
                LeistungName.Text = ""
                AllignNeueIDButton(LeistungName)
        End Select

        ' Handler wiring comes last so that it follows the mode just applied.
        AddEventHandlers(Modus)

    End Sub

    Private Sub AllignNeueIDButton(C As Control)
        ' Centres the button vertically on the control: a control 20 high at Top 40 with a button
        ' 24 high gives 40 + (20 - 24) / 2 = 38.
        cmdNeueID.Top = C.Top + (C.Height - cmdNeueID.Height) / 2
    End Sub

    ''' <summary>
    ''' The mode recorded by AddEventHandlers; RemoveEventHandlers uses it to choose which delegates
    ''' to detach.
    ''' </summary>
    Dim intAktModus As TypDialogModus

    Dim blnHandlersAdded As Boolean = False

    ''' <summary>
    ''' Add modes attach both the ID button and OK, while Edit modes attach only OK; the Leistung
    ''' modes use cmdNeueLeistungID instead of cmdNeueID.
    ''' </summary>
    Private Sub AddEventHandlers(Modus As TypDialogModus)
        intAktModus = Modus
        If blnHandlersAdded Then RemoveEventHandlers()
        Select Case Modus
            Case TypDialogModus.KapitelAdd
                AddHandler cmdNeueID.Click, AddressOf NeueKapitelIDErzeugen
                AddHandler btnOK.Click, AddressOf NeuesKapitelAnlegen
            Case TypDialogModus.KapitelEdit
                AddHandler btnOK.Click, AddressOf UpdateKapitel
            Case TypDialogModus.BaugruppeAdd
                AddHandler cmdNeueID.Click, AddressOf NeueBaugruppeIDErzeugen
                AddHandler btnOK.Click, AddressOf NeueBaugruppeAnlegen
            Case TypDialogModus.BaugruppeEdit
                AddHandler btnOK.Click, AddressOf UpdateBaugruppe
            Case TypDialogModus.BauelementAdd
                AddHandler cmdNeueID.Click, AddressOf NeueBauelementIDErzeugen
                AddHandler btnOK.Click, AddressOf NeuesBauelementAnlegen
            Case TypDialogModus.BauelementEdit
                AddHandler btnOK.Click, AddressOf UpdateBauelement
            Case TypDialogModus.LeistungAdd
                AddHandler cmdNeueLeistungID.Click, AddressOf NeueLeistungIDErzeugen
                AddHandler btnOK.Click, AddressOf NeueLeistungAnlegen
            Case TypDialogModus.LeistungEdit
                AddHandler cmdNeueLeistungID.Click, AddressOf NeueLeistungIDErzeugen
                AddHandler btnOK.Click, AddressOf UpdateLeistung
        End Select
        blnHandlersAdded = True
    End Sub

    ''' <summary>
    ''' The handler pair to detach is chosen by intAktModus, and the flag is cleared in every case.
    ''' </summary>
    Private Sub RemoveEventHandlers()
        If blnHandlersAdded Then
            Select Case intAktModus
                Case TypDialogModus.KapitelAdd
                    RemoveHandler cmdNeueID.Click, AddressOf NeueKapitelIDErzeugen
                    RemoveHandler btnOK.Click, AddressOf NeuesKapitelAnlegen
                Case TypDialogModus.BaugruppeAdd
                    RemoveHandler cmdNeueID.Click, AddressOf NeueBaugruppeIDErzeugen
                    RemoveHandler btnOK.Click, AddressOf NeueBaugruppeAnlegen
                Case TypDialogModus.BauelementAdd
                    RemoveHandler cmdNeueID.Click, AddressOf NeueBauelementIDErzeugen
                    RemoveHandler btnOK.Click, AddressOf NeuesBauelementAnlegen
                Case TypDialogModus.LeistungAdd
                    RemoveHandler cmdNeueLeistungID.Click, AddressOf NeueLeistungIDErzeugen
                    RemoveHandler btnOK.Click, AddressOf NeueLeistungAnlegen
            End Select
        End If
        blnHandlersAdded = False
    End Sub

    ''' <summary>
    ''' Hides the parameterless base call so the mode is applied before the form becomes modal; the
    ''' call returns once the dialog closes.
    ''' </summary>
    Public Overloads Sub ShowDialog(modus As frmNeu.TypDialogModus)
        SetEditMode(modus)
        MyBase.ShowDialog()
    End Sub

    Private Sub btnAbbruch_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        KapitelID.Text = ""
        Me.Close()
    End Sub

    Private Sub NeueKapitelIDErzeugen(sender As System.Object, e As System.EventArgs)
        Try
            ' Takes the table-wide maximum plus one, so a highest KapitelID of 7 proposes 8; if
            ' the result cannot be converted, the error is shown and the text box keeps its old
            ' value.
            KapitelID.Text = CInt(Datenbank.SqlConnect.DMax("KapitelID", "RALDEREL_tabKapitel", "")) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' After Add succeeds the form stays open and is reconfigured for KapitelEdit; any exception,
    ''' including a failed Integer conversion of KapitelID, only shows a message box.
    ''' </summary>
    Private Sub NeuesKapitelAnlegen(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Datenbank.SqlConnect.GetSqlCon()
            Dim strNeueBezeichnung As String = KapitelName.Text
            Dim intKapitelID As Integer = KapitelID.Text
            Dim intStatus As Integer = 0
            Dim intErrNum As Integer = 0

            ' intStatus and intErrNum start at 0 and are passed in, but their values are not read
            ' afterwards.
            clsRALDERELKapitel.Add(Con, strNeueBezeichnung, intKapitelID, intStatus, intErrNum)
            SetEditMode(TypDialogModus.KapitelEdit)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub UpdateKapitel(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
            Dim intKapitelID As Integer = KapitelID.Text
            Dim strNeueBezeichnung As String = KapitelName.Text
            clsRALDERELKapitel.Update(Con, intKapitelID, strNeueBezeichnung)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub NeueBaugruppeIDErzeugen(sender As System.Object, e As System.EventArgs)
        Try
            ' The next BaugruppeID is scoped to the current Kapitel: with Baugruppen 1 to 4 under
            ' Kapitel 2 it proposes 5.
            BaugruppeID.Text = CInt(Datenbank.SqlConnect.DMax("BaugruppeID", "RALDEREL_tabBaugruppe", "FID_KapitelID=" & CInt(KapitelID.Text))) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub NeueBaugruppeAnlegen(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
            ' Every Baugruppe add from this form passes blnNeuesKapitel as True.
            Dim blnNeuesKapitel As Boolean = True
            Dim intKapitelID As Integer = KapitelID.Text
            Dim intBaugruppeID As Integer = BaugruppeID.Text
            Dim strNeueBezeichnung As String = BaugruppeName.Text

            Dim intStatus As Integer = 0
            Dim intErrNum As Integer = 0

            clsRALDERELBaugruppe.Add(Con, blnNeuesKapitel, intKapitelID, intBaugruppeID, strNeueBezeichnung, intStatus, intErrNum)
            SetEditMode(TypDialogModus.BaugruppeEdit)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub UpdateBaugruppe(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
            Dim intKapitelID As Integer = KapitelID.Text
            Dim intBaugruppeID As Integer = BaugruppeID.Text
            Dim strNeueBezeichnung As String = BaugruppeName.Text
            clsRALDERELBaugruppe.Update(Con, intKapitelID, intBaugruppeID, strNeueBezeichnung)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub NeuesBauelementAnlegen(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
            Dim intKapitelID As Integer = KapitelID.Text
            Dim intBaugruppeID As Integer = BaugruppeID.Text
            Dim intBauelementID As Integer = BauelementID.Text
            Dim strNeueBezeichnung As String = BauelementName.Text

            Dim intStatus As Integer = 0

            clsRALDERELBauelement.Add(Con, intKapitelID, intBaugruppeID, intBauelementID, strNeueBezeichnung, intStatus)
            SetEditMode(TypDialogModus.BauelementEdit)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub NeueBauelementIDErzeugen(sender As System.Object, e As System.EventArgs)
        Try
            ' Numbering restarts under each Kapitel and Baugruppe pair, so the maximum is taken
            ' only over Bauelemente with both parent keys.
            BauelementID.Text = CInt(Datenbank.SqlConnect.DMax("BauelementID", "RALDEREL_tabBauelement", "FID_KapitelID=" & CInt(KapitelID.Text) & " AND FID_BaugruppeID=" & CInt(BaugruppeID.Text))) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub UpdateBauelement(sender As System.Object, e As System.EventArgs)
        Try
            BauelementID.Text = CInt(Datenbank.SqlConnect.DMax("BauelementID", "RALDEREL_tabBauelement", "FID_KapitelID=" & CInt(KapitelID.Text) & " AND FID_BaugruppeID=" & CInt(BaugruppeID.Text))) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub NeueLeistungIDErzeugen(sender As System.Object, e As System.EventArgs)
        Try
            ' Serves both the cmdNeueLeistungID button and the automatic proposal on entering
            ' LeistungAdd; the maximum is taken under all three parent keys.
            LeistungID.Text = CInt(Datenbank.SqlConnect.DMax("LeistungID", "RALDEREL_tabLeistung", "FID_KapitelID=" & CInt(KapitelID.Text) & " AND FID_BaugruppeID=" & CInt(BaugruppeID.Text) & " AND FID_BauelementID=" & CInt(BauelementID.Text))) + 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub NeueLeistungAnlegen(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
            ' The parent keys come through the properties, which convert the text boxes, while the
            ' Leistung ID is converted directly from its own box.
            Dim intKapitelID As Integer = Kapitel_ID
            Dim intBaugruppeID As Integer = Baugruppe_ID
            Dim intBauelementID As Integer = Bauelement_ID
            Dim intLeistungID As Integer = LeistungID.Text
            Dim strNeueBezeichnung As String = LeistungName.Text
            Dim strAusführung As String = Ausführung.SelectedValue
            Dim Zyklus1 As clsRALDERELDatenzugriff.TypZyklus = CType(Zyklus.SelectedValue, clsRALDERELDatenzugriff.TypZyklus)
            ' The Lohnminuten text is converted to Double using the current culture; input that is
            ' not numeric throws and ends in the message box without saving.
            Dim Lohnminuten1 As Double = Lohnminuten.Text
            Dim intStatus As Integer = 0

            clsRALDERELLeistung.Add(Con, intKapitelID, intBaugruppeID, intBauelementID, intLeistungID, strNeueBezeichnung, strAusführung, Zyklus1, Lohnminuten1, intStatus)
            SetEditMode(TypDialogModus.LeistungEdit)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub UpdateLeistung(sender As System.Object, e As System.EventArgs)
        Try
            Dim Con = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
            ' The parent keys come from the Friend TeilID fields rather than the text boxes, and
            ' the Leistung text is not passed, matching the locked LeistungName field in
            ' LeistungEdit.
            Dim intKapitelID As Integer = KapitelTeilID
            Dim intBaugruppeID As Integer = BaugruppeTeilID
            Dim intBauelementID As Integer = BauelementTeilID
            Dim intLeistungID As Integer = LeistungID.Text
            Dim strAusführung As String = Ausführung.SelectedValue
            Dim Zyklus1 As clsRALDERELDatenzugriff.TypZyklus = CType(Zyklus.SelectedValue, clsRALDERELDatenzugriff.TypZyklus)
            Dim Lohnminuten1 As Double = Lohnminuten.Text
            clsRALDERELLeistung.Update(Con, intKapitelID, intBaugruppeID, intBauelementID, intLeistungID, strAusführung, Zyklus1, Lohnminuten1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
