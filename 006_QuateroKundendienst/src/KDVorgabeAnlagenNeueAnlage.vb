' A dialog for creating a new macro header: on load it shows a new ID from KDMakroKopfProvider,
' and btnAnlegen checks the description, builds NeuerMakroKopf from both text boxes and closes
' with OK. Callers read NeuerMakroKopf after checking for OK; btnAbbrechen clears it before
' closing.
Imports Quatero.Basis.Datentypen

Public Class KDVorgabeAnlagenNeueAnlage


#Region "Defaulteigenschaften"

    Private _NeuerMakroKopf As KDMakroKopf
    Public Property NeuerMakroKopf() As KDMakroKopf
        Get
            Return _NeuerMakroKopf
        End Get
        Set(ByVal value As KDMakroKopf)
            _NeuerMakroKopf = value
        End Set
    End Property

#End Region

#Region "Ereignisse"

    Private Sub KDVorgabeAnlagenNeueAnlage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNummer.Text = CStr(KDMakroKopfProvider.GetNeueMakroID)
    End Sub

    Private Sub KDVorgabeAnlagenNeueAnlage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any result other than OK is reported as Cancel, so callers need to test only for OK.
        If Not Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub
#End Region

#Region "Funktionen"

    Private Sub SetMakroKopf()
        NeuerMakroKopf = New KDMakroKopf
        NeuerMakroKopf.Bezeichnung = UtilString.NZ(txtBezeichnung.Text)
        ' The ID is read back from the text box that the load handler filled.
        NeuerMakroKopf.MakroID = UtilInt.NZ(txtNummer.Text)
    End Sub

    Private Function CheckName() As Boolean
        Dim tempBezeichnung As String = UtilString.NZ(txtBezeichnung.Text)
        If UtilString.IsStringLeer(tempBezeichnung) Then
            MsgBox("Die Bezeichnung darf nicht leer sein.", MsgBoxStyle.Exclamation)
            txtBezeichnung.Focus()
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "Sub-Ereignisse"


    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click
        ' The check runs before SetMakroKopf, so an empty description never produces an OK result.
        If Not CheckName() Then Exit Sub
        SetMakroKopf()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' After cancelling, callers get Nothing instead of a header.
        NeuerMakroKopf = Nothing
        Me.Close()
    End Sub
#End Region

End Class
