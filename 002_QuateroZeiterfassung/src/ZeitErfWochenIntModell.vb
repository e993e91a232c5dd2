' Edits one weekly interval record for an employee: a range of calendar weeks, a year or a yearly
' flag, and a chosen working-time model, stored in ZeitErf_WochenModellIntervall. The constructor
' fills the model combo box and locks the inputs. The caller then runs NewModell or LadeModell and
' can unlock the inputs with FelderEntsperren. Speichern validates through CheckModell and then
' inserts or updates. The selectionChanged flag keeps combo changes from reaching the embedded
' ZeitErfWochenModellForm until a record is set up. Two timers animate a panel that shows that
' form.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Public Class ZeitErfWochenIntModell
    ''' <summary>
    ''' Rows of intervals supplied by the caller; LadeModell looks up the record to edit here by its
    ''' ID.
    ''' </summary>
    Private dtIntervalle As DataTable
    Private MaNr As Integer
    ''' <summary>
    ''' ID of the loaded interval; it becomes the WHERE key of the UPDATE in Speichern.
    ''' </summary>
    Private WMID As Integer
    Private objZFWochenModell As ZeitErfWochenModellForm
    ''' <summary>
    ''' Stays False while the constructor binds the combo box, so the SelectedValueChanged events
    ''' fired by binding do not load a model into the subform. NewModell and LadeModell turn it on.
    ''' </summary>
    Private selectionChanged As Boolean = False
    Private ZEArbeitszeiten As ZeitErfArbeitszeiten

    Private Enum CheckAZModellRueckgabe
        OhneBearbeiten = 0
        Bearbeiten = 1
        AllesOK = 2
    End Enum

#Region "Expander"
    Private Expanded As Boolean = False
    ''' <summary>
    ''' Pixels added or removed per timer tick. For example, an expanding panel at 550 becomes 564
    ''' on the next tick, reaches the 555 limit and stops its timer.
    ''' </summary>
    Private Const ExpansionPerTick As Integer = 14
#End Region

    Public Sub New(ByVal _DTIntervall As DataTable, ByVal _ZEArbeitszeiten As ZeitErfArbeitszeiten)
        InitializeComponent()
        dtIntervalle = _DTIntervall
        ZEArbeitszeiten = _ZEArbeitszeiten
        ' The combo box must be bound before anything assigns its SelectedValue.
        LoadSCmbWIAZ()
        FelderEntsperren(False)
        objZFWochenModell = New ZeitErfWochenModellForm()
    End Sub
    Public Sub NewModell(_MaNR As Integer)
        EvrovanGroupBox1.Text = "Neues Wochenintervall"
        MaNr = _MaNR
        txtTyp.Text = lbTyp.Text
        ' Setting the year fires deJahr_ValueChanged, so the week maxima match the current year.
        deJahr.EditValue = DateTime.Now
        Dim SqlCommand As New SqlClient.SqlCommand
        SqlCommand.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
        ' Looks up the employee's name for display. If no row matches, NZ turns the missing result
        ' into an empty string.
        SqlCommand.CommandText = "SELECT SuchName FROM Adressen Where Gruppe = 4 AND Nummer = @Nummer" & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False)
        SqlCommand.Parameters.AddWithValue("@Nummer", MaNr)
        txtMaID.Text = UtilString.NZ(SqlCommand.ExecuteScalar(), "")
        selectionChanged = True
    End Sub
    Public Sub LadeModell(ByVal _MaNr, ByVal _WMID)
        MaNr = _MaNr
        EvrovanGroupBox1.Text = "Wochenintervall"
        Dim SqlCommand As New SqlClient.SqlCommand
        SqlCommand.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
        SqlCommand.CommandText = "SELECT SuchName FROM Adressen Where Gruppe = 4 AND Nummer = @Nummer" & ZeitErfKonfMonteure.GetMitarbeiterWhere("Nummer", False)
        SqlCommand.Parameters.AddWithValue("@Nummer", MaNr)
        txtMaID.Text = UtilString.NZ(SqlCommand.ExecuteScalar(), "")
        If dtIntervalle.Rows.Count > 0 Then
            For Each row As DataRow In dtIntervalle.Rows
                ' Every row is checked against the ID. If several match, the last one wins; if
                ' none match, the fields keep their earlier values.
                If row("WochenModellIntervallID") = _WMID Then
                    txtTyp.Text = UtilInt.NZ(row("ObjTyp"), 1)
                    ' Jahr is rebuilt into a 1 January date string; when it cannot be converted,
                    ' NZ falls back to today. Setting the year before the weeks updates the week
                    ' maxima first, so the stored KW values fit the range.
                    deJahr.EditValue = UtilDate.NZ(CStr("01.01." & row("Jahr")), DateTime.Now)
                    bisKwUD.Value = UtilInt.NZ(row("BisKW"), 1)
                    vonKwUD.Value = UtilInt.NZ(row("VonKW"), 1)
                    tsJährlich.IsOn = UtilBool.NZ(row("Jaehrlich"), False)
                    ' Set before SelectedValue so this assignment pushes the record's model into
                    ' the subform.
                    selectionChanged = True
                    Dim wochenModellID = UtilInt.NZ(row("WochenModellID"), 0)
                    EvrovanComboboxWIAZ.SelectedValue = wochenModellID
                End If
            Next
        End If
        Me.WMID = _WMID
        vonKwUD.Minimum = 1
    End Sub
    Private Sub LoadSCmbWIAZ()
        Dim SqlCommand As New SqlClient.SqlCommand
        SqlCommand.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
        SqlCommand.CommandText = "SELECT ModellID, Bezeichnung FROM ZF_Modelle_SollMonatsArbeitszeiten"
        Dim dbReturn As SqlConnectResult = ZeitErfConnect.SqlConnector.GetDataEdit(SqlCommand)
        EvrovanComboboxWIAZ.DataSource = New BindingSource(dbReturn.DataTable, Nothing)
        EvrovanComboboxWIAZ.DisplayMember = "Bezeichnung"
        EvrovanComboboxWIAZ.ValueMember = "ModellID"
    End Sub
    Public Sub FelderEntsperren(ByVal blnEntsperren As Boolean)
        vonKwUD.Enabled = blnEntsperren
        bisKwUD.Enabled = blnEntsperren
        tsJährlich.Enabled = blnEntsperren
        ' When the yearly switch is on, deJahr stays disabled regardless of the argument;
        ' tsJährlich_EditValueChanged keeps it in step.
        If Not tsJährlich.IsOn Then deJahr.Enabled = blnEntsperren
        EvrovanComboboxWIAZ.Enabled = blnEntsperren
    End Sub
    Public Sub Speichern(Optional ByVal NewModel As Boolean = False)
        ' Validation runs first; any result other than AllesOK skips both the write and the
        ' WiAbbrechen call.
        Dim rueck As CheckAZModellRueckgabe = CheckModell() 'Modell Prüfen
        Cursor.Current = Cursors.WaitCursor
        Try
            If rueck = CheckAZModellRueckgabe.AllesOK Then
                If NewModel Then
                    ' NewModel chooses INSERT; otherwise the row with the current WMID is updated.
                    ' ObjTyp is always written as 1 and the yearly flag as 0 or 1.
                    ZeitErfConnect.SqlConnector.RunSql("INSERT INTO ZeitErf_WochenModellIntervall (WochenModellID,VonKW,BisKW,Jahr,ObjID,ObjTyp,Jaehrlich) VALUES (" & _
                                                    EvrovanComboboxWIAZ.SelectedValue & "," & _
                                                    vonKwUD.Value & "," & _
                                                    bisKwUD.Value & "," & _
                                                    UtilDate.NZ(deJahr.EditValue).Year & "," & _
                                                    MaNr & ", 1, " & _
                                                    BoolInInt(tsJährlich.IsOn) & ")")
                Else
                    ZeitErfConnect.SqlConnector.RunSql("UPDATE ZeitErf_WochenModellIntervall SET " & _
                                                    "WochenModellID = " & EvrovanComboboxWIAZ.SelectedValue & ", " & _
                                                    "VonKW = " & vonKwUD.Value & ", " & _
                                                    "BisKW = " & bisKwUD.Value & ", " & _
                                                    "Jahr = " & UtilDate.NZ(deJahr.EditValue).Year & ", " & _
                                                    "objID = " & MaNr & ", " & _
                                                    "ObjTyp = 1, " & _
                                                    "Jaehrlich = " & BoolInInt(tsJährlich.IsOn) & _
                                                    " WHERE WochenModellIntervallID = " & WMID)
                End If
                If ZEArbeitszeiten IsNot Nothing Then ZEArbeitszeiten.WiAbbrechen()
            End If
        Catch ex As Exception
        Finally
            ' Runs in Finally, so the wait cursor is reset even when the write throws.
            Cursor.Current = Nothing
        End Try

    End Sub
#Region "Events und Funktionen"
    Private Sub deJahr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles deJahr.EditValueChanged
        ' Both week fields are capped at the number of weeks WeekCount returns for the chosen
        ' year.
        bisKwUD.Maximum = EvrovanCalendar.WeekCount(UtilDate.NZ(deJahr.EditValue).Year)
        vonKwUD.Maximum = EvrovanCalendar.WeekCount(UtilDate.NZ(deJahr.EditValue).Year)
    End Sub
    Private Sub vonKwUD_ValueChanged(sender As System.Object, e As System.EventArgs) Handles vonKwUD.ValueChanged

    End Sub
    Private Sub bisKwUD_ValueChanged(sender As System.Object, e As System.EventArgs) Handles bisKwUD.ValueChanged

    End Sub

    Private Sub EvrovanComboboxWIAZ_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvrovanComboboxWIAZ.SelectedValueChanged
        ' Only after NewModell or LadeModell has run does a new selection lock the subform and
        ' load the chosen model with its display text. A missing value becomes model 0.
        If selectionChanged Then
            If objZFWochenModell IsNot Nothing Then
                objZFWochenModell.FelderSperren()
                objZFWochenModell.ModellID = UtilInt.NZ(EvrovanComboboxWIAZ.SelectedValue, 0)
                objZFWochenModell.LoadModellInFelder(UtilInt.NZ(EvrovanComboboxWIAZ.SelectedValue, 0), EvrovanComboboxWIAZ.Text)
            End If
        End If
    End Sub
    Private Sub BtnExpand_Click(sender As System.Object, e As System.EventArgs) Handles BtnExpand.Click
        Expand()
    End Sub
    Private Sub TimerExpander_Tick(sender As System.Object, e As System.EventArgs) Handles TimerExpander.Tick
        Dim PanelHeight = PanExpander.Height + ExpansionPerTick
        ' The last step may overshoot 555. That height is still assigned, and the scroll area is
        ' sized to the subform.
        If PanelHeight >= 555 Then
            TimerExpander.Enabled = False
            PanExpander.AutoScrollMinSize = New Size(SubFormWochenModell.Size.Width, SubFormWochenModell.Size.Height)
        End If
        PanExpander.Height = PanelHeight
    End Sub
    Private Sub TimerCollapse_Tick(sender As System.Object, e As System.EventArgs) Handles TimerCollapse.Tick
        Dim PanelHeight = PanExpander.Height - ExpansionPerTick
        ' Stops once the height would reach zero or below. The final, possibly negative, value is
        ' still assigned.
        If PanelHeight <= 0 Then
            TimerCollapse.Enabled = False
        End If
        PanExpander.Height = PanelHeight
    End Sub
    Private Sub ExpanderTitel_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ExpanderTitel.MouseDoubleClick
        Expand()
    End Sub

    ''' <summary>
    ''' Toggles between the two timers and flips the arrow image. The title is hidden while the
    ''' panel is open.
    ''' </summary>
    Private Sub Expand()
        If Expanded Then
            BtnExpand.Image = My.Resources.PfeilNachUnten
            TimerCollapse.Enabled = True
            TimerExpander.Enabled = False
            Expanded = False
            ExpanderTitel.Visible = True
        Else
            BtnExpand.Image = My.Resources.PfeilNachOben
            TimerCollapse.Enabled = False
            TimerExpander.Enabled = True
            Expanded = True
            ExpanderTitel.Visible = False
            ' The subform is attached only on the first expansion, then loaded with the currently
            ' selected model. Later expansions reuse it, and selection changes keep it current.
            If SubFormWochenModell.SubForm Is Nothing Then
                SubFormWochenModell.SubForm = objZFWochenModell
                objZFWochenModell.FelderSperren()
                objZFWochenModell.ModellID = CInt(EvrovanComboboxWIAZ.SelectedValue)
                objZFWochenModell.LoadModellInFelder(CInt(EvrovanComboboxWIAZ.SelectedValue), EvrovanComboboxWIAZ.Text)
            End If
        End If
    End Sub

    Private Sub NUPD_Enter(sender As Object, e As System.EventArgs) Handles vonKwUD.Enter, bisKwUD.Enter
        Dim NUPD As NumericUpDown = sender
        ' Selects the whole number on entry so that typing replaces it.
        NUPD.Select(0, NUPD.Text.Length)
    End Sub
    Private Function BoolInInt(ByVal blnBool As Boolean) As Integer
        If blnBool = True Then
            Return 1
        Else
            Return 0
        End If
    End Function
    Private Sub tsJährlich_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles tsJährlich.EditValueChanged
        deJahr.Enabled = Not tsJährlich.IsOn
    End Sub
    Private Function CheckModell() As CheckAZModellRueckgabe
        ' The year is required only when the interval is not yearly. Example: with yearly off and
        ' an empty year, the user sees a notice, focus moves to the year field, and Bearbeiten is
        ' returned.
        If Not tsJährlich.IsOn AndAlso UtilString.NZ(deJahr.EditValue, "") = "" Then
            EvrovanMsgBox.Show("Fehler im aktuellen Wochenmodell." & vbCrLf & _
                            "Das Feld 'Jahr' ist nicht ausgefüllt.", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "Hinweis")
            deJahr.Focus()
            Return CheckAZModellRueckgabe.Bearbeiten
        Else
            ' A range such as von 10, bis 8 is rejected the same way, with focus on the start
            ' week. Equal weeks pass.
            If vonKwUD.Value > bisKwUD.Value Then
                EvrovanMsgBox.Show("Fehler im aktuellen Wochenmodell." & vbCrLf & _
                                "Der Wert im Feld 'von KW' darf nicht größer sein als der Wert im Feld 'bis KW'", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "Hinweis")
                vonKwUD.Focus()
                Return CheckAZModellRueckgabe.Bearbeiten
            Else
                Return CheckAZModellRueckgabe.AllesOK
            End If
        End If
    End Function
#End Region

    Private Sub EvrovanGroupBox1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles EvrovanGroupBox1.MouseClick
        ' Right-click opens a popup with a single entry for checking the model on demand.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim oPopUp As New Quatero.Basis.Forms.PopUp(Me)
            oPopUp.AddItem("Wochenmodell prüfen", AddressOf PopupWochemodellPrüfen)
            oPopUp.Show()
        End If
    End Sub
    Private Sub PopupWochemodellPrüfen()
        ' The result is discarded; only the message boxes inside CheckModell reach the user.
        CheckModell()
    End Sub
End Class
