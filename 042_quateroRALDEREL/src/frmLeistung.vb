' Provides a dialog for entering a catalogue item with number, description, execution, cycle and
' wage minutes. The OK handler checks the fields and sets blnOK to True only if all of them pass,
' then closes the form. The cancel handler clears the inputs and closes with blnOK left False. The
' constructor loads the cycle list from the database.
Imports Quatero.Basis.Datenbank

Public Class frmLeistung
    ''' <summary>
    ''' The caller reads this after the form closes to decide whether to use the inputs.
    ''' </summary>
    Public blnOK As Boolean = False

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        'Prüfungen, ob Werte eingegeben wurden, die für den Katalog notwendig sind
        If txtNr.Text.ToString.Length = 0 Then
            MsgBox("Sie haben keine Nummer angegeben.", MsgBoxStyle.Exclamation, "!!! ACHTUNG !!!")
        ElseIf txtBeschr.Text.ToString.Length = 0 Then
            MsgBox("Sie haben keine Beschreibung angegeben.", MsgBoxStyle.Exclamation, "!!! ACHTUNG !!!")
        ElseIf cboAusführung.Text.ToString.Length = 0 Then
            MsgBox("Sie haben die Ausführung nicht angegeben.", MsgBoxStyle.Exclamation, "!!! ACHTUNG !!!")
        ElseIf cboZyklus.Text.ToString.Length = 0 Then
            MsgBox("Sie haben den Zyklus nicht angegeben.", MsgBoxStyle.Exclamation, "!!! ACHTUNG !!!")
        ElseIf txtLohnminuten.Text.ToString.Length = 0 Or IsNumeric(txtLohnminuten.Text) = False Then
            MsgBox("Sie haben die Lohnminuten nicht angegeben.", MsgBoxStyle.Exclamation, "!!! ACHTUNG !!!")
        Else
        blnOK = True
        Me.Close()
        End If
    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        txtNr.Text = ""
        txtBeschr.Text = ""
        cboAusführung.Text = ""
        cboZyklus.Text = ""
        ' The integer 0 becomes the text "0", so the field is not empty after cancelling.
        txtLohnminuten.Text = 0
        Me.Close()
    End Sub

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' This block must follow InitializeComponent, which creates cboZyklus. Each entry displays
        ' Bezeichnung and carries ZyklusID as its value.
        With cboZyklus
            .DataSource = SqlConnect.GetData("SELECT * FROM RALDEREL_tabZyklus ORDER BY ZyklusID")
            .ValueMember = "ZyklusID"
            .DisplayMember = "Bezeichnung"
        End With
    End Sub

    Private Sub cmdNeueNummer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNeueNummer.Click
        ' This replaces any typed number.
        txtNr.Text = DB_Objects.GetNextLstNr()
    End Sub
End Class
