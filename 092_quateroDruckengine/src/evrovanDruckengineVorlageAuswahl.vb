' Lets a caller set template number, form number and data paths, then opens the form-design dialog
' for them. Form and template numbers are read from and written to AuswahlVorlage. Empty paths
' fall back to the program defaults. The edit button publishes paths and the connection string
' before showing the modal designer.
Option Compare Text

Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine.Interfaces

Public Class evrovanDruckengineVorlageAuswahl


    Private strsykaDatenpfad As String = ""
    Private strsykaLokalerPfad As String


	Property evrovanVorlageNr() As Integer
		Get
			Return AuswahlVorlage.evrovanVorlageNr
		End Get
		Set(ByVal value As Integer)
			AuswahlVorlage.evrovanVorlageNr = value
		End Set
	End Property

	Property evrovanFormNummer() As Integer
		Get
			Return AuswahlVorlage.evrovanFormNummer
		End Get
		Set(ByVal value As Integer)
			AuswahlVorlage.evrovanFormNummer = value
		End Set
	End Property

	Property evrovanDatenpfad() As String
		Get
			' Under VB string comparison an unset (Nothing) value also counts as empty, so
			' ProgPfad.DatenPfad is used until a non-empty path is assigned.
			If strsykaDatenpfad = "" Then
				Return ProgPfad.DatenPfad
			Else
				Return strsykaDatenpfad
			End If
		End Get
		Set(ByVal value As String)
			strsykaDatenpfad = value
		End Set
	End Property

	Property evrovanLokalerPfad() As String
		Get
			' strsykaLokalerPfad starts as Nothing, which compares equal to "", so
			' ProgPfad.LokalerPfad applies until a path is set.
			If strsykaLokalerPfad = "" Then
				Return ProgPfad.LokalerPfad
			Else
				Return strsykaLokalerPfad
			End If
        End Get
        Set(ByVal value As String)
            strsykaLokalerPfad = value
        End Set
    End Property

    Public Property evrovanNurVorlagenDerFormNummer As Boolean

    Private Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click
        Dim DruckForm As New frmFormgestaltung
        Dim objProgVars As New clsProgVars()


        objProgVars.DatenPfad = Me.evrovanDatenpfad
        objProgVars.LokalerPfad = Me.evrovanLokalerPfad

        ' Connection string and program variables are set globally before SetFormNummer and
        ' ShowDialog, so both are in place while the dialog runs.
        evrovanDruckengine.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
        modDruckengine.SetProgVars(objProgVars)

        DruckForm.SetFormNummer(Me.evrovanFormNummer, Me.evrovanVorlageNr, evrovanNurVorlagenDerFormNummer)
        DruckForm.ShowDialog()

    End Sub
End Class
