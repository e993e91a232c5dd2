Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' ComboBox listing the templates of a print form (table Auftrag_Formular_Neu: FormStatus is the
''' form number, FormNummer the template number, VorlagenBez its name). The chosen template number
''' is evrovanVorlageNr; the list is read once the control is shown and again when the form number
''' changes.
''' </summary>
Public Class evrovanDruckVorlageComboBox
    Inherits ComboBox

    Private intFormNummer As Integer
    Private intVorlageNr As Integer = 1

    Public Sub New()
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Public Sub New(ByVal Container As IContainer)
        Me.New()
        Container.Add(Me)
    End Sub

    Public Property evrovanDatenpfad As String
    Public Property evrovanLokalerPfad As String
    ''' <summary>False lists the template numbers of all forms, True only those of evrovanFormNummer.</summary>
    Public Property evrovanNurVorlagenDerFormNummer As Boolean = True

    Public Property evrovanFormNummer As Integer
        Get
            Return intFormNummer
        End Get
        Set(value As Integer)
            intFormNummer = value
            If IsHandleCreated AndAlso Not DesignMode Then VorlagenLesen()
        End Set
    End Property

    Public Property evrovanVorlageNr As Integer
        Get
            If SelectedValue IsNot Nothing AndAlso Not IsDBNull(SelectedValue) Then Return CInt(SelectedValue)
            Return intVorlageNr
        End Get
        Set(value As Integer)
            intVorlageNr = value
            If DataSource IsNot Nothing Then SelectedValue = value
        End Set
    End Property

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        If Not DesignMode Then VorlagenLesen()
    End Sub

    Private Sub VorlagenLesen()
        Dim intGewählt As Integer = evrovanVorlageNr
        Dim strSql As String = "SELECT FormNummer AS VorlageNr, MAX(CAST(FormNummer AS varchar(10)) + ' ' + ISNULL(VorlagenBez,'')) AS Bez FROM Auftrag_Formular_Neu"
        If evrovanNurVorlagenDerFormNummer Then strSql &= " WHERE FormStatus=" & intFormNummer
        Dim tbl As DataTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(strSql & " GROUP BY FormNummer ORDER BY FormNummer").Tables(0)
        DisplayMember = "Bez"
        ValueMember = "VorlageNr"
        DataSource = tbl
        If tbl.Select("VorlageNr=" & intGewählt).Length > 0 Then SelectedValue = intGewählt
        intVorlageNr = intGewählt
    End Sub

End Class
