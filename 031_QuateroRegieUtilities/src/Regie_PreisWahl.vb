Imports Quatero.Basis.Forms
Imports Quatero.Basis.DatenBank
Imports Quatero.Basis.Datentypen

Imports Quatero.Controls


Public Class Regie_PreisWahl
    Inherits EvrovanForm

    Public Property PreisWahl As Integer = 0
    Public Property RechnungZusammenfassen As Integer = 0

    Public Property Monteur As Integer = 0
    Public Property MonteurSuchname As String
    Public Property MonteurName1 As String
    Public Property Gewerk As String = ""
    Public Property Kostenstelle As String = ""


    Private Sub Speichern()
        ' The values come from EvrovanRadionButtonValue: 1 is list price and 2 is surcharge price.
        ' For grouping, 0 is none, 1 is site address and 2 is billing address.
        PreisWahl = grpPreiswahl.GetSelectedValue
        RechnungZusammenfassen = grpRechnungZusammenfassen.GetSelectedValue

        Monteur = CInt(cbxMonteur.SelectedValue)
        If Not UtilInt.NumLeer(Monteur) AndAlso Monteur > 0 Then
            MonteurName1 = DLookUp("Name1", "Adressen", "Nummer=" & Monteur.ToString & " AND Gruppe=4")
            MonteurSuchname = DLookUp("Suchname", "Adressen", "Nummer=" & Monteur.ToString & " AND Gruppe=4")
        Else
            MonteurName1 = ""
            MonteurSuchname = ""
            ' Zero means no fitter, and callers get empty names with it.
            Monteur = 0
        End If
        Gewerk = NZ(cbxGewerk.Text)

        Kostenstelle = NZ(cbxKostenstelle.SelectedValue)

        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The caller sets MonteurSuchname after the constructor, so its fitter is selected here.
    ''' </summary>
    Private Sub Regie_PreisWahl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Single quotes are doubled so the search name stays one SQL string literal.
        If Not IsStringLeer(MonteurSuchname) Then cbxMonteur.SelectedValue = DLookUp("Nummer", "Adressen", "Suchname='" & MonteurSuchname.Replace("'", "''") & "' AND Gruppe=4")
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Speichern()
        Me.Close()
    End Sub

    Private Sub Init()

        grpRechnungZusammenfassen.SetSelectedValue(0)
        grpPreiswahl.SetSelectedValue(1)

        Dim clsControls As New ControlsBesetzen

        clsControls.CmbxMonteurBesetzen(cbxMonteur, False)
        clsControls.CmbxGewerkBesetzen(cbxGewerk)

        clsControls.CmbxKostenstelleBesetzen(cbxKostenstelle)

        ' Cancel is the default, so closing the form any way other than OK reports Cancel.
        ' Speichern switches it to OK.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub
End Class
