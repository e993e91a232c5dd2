' A dialog that records a raw material for one HKZ and Bestellnr: the constructor stores both
' values and fills the two combo boxes, and clicking Bearbeiten runs Speichern, which copies the
' combo and text box values into an Artikel_Rohstoffe_Verarbeiten, writes it and closes the form.
#Region "Imports"

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten.Sätze

#End Region

Public Class Artikel_RohstoffeAnlegen

#Region "Eigenschaften"


    Private Property HKZ As String = ""
    Private Property Bestellnr As String = ""

#End Region 

#Region "Konstruktor"
    ''' <summary>
    ''' Aufruf mit Bestellnummer und HKZ
    ''' </summary>
    Public Sub New(ByVal HKZ As String, ByVal Bestellnr As String)

        ' This call is required by the designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.HKZ = HKZ
        Me.Bestellnr = Bestellnr
        Dim fc As New Artikel_FormularControls

        'Comboboxen aufsetzen
        fc.CUComboSetzen(Me.cbxVerarbeitungsKennzeichen)
        fc.RohstoffComboSetzen(Me.cbxRohstoff)
    End Sub
#End Region

#Region "Private Methoden"

    ''' <summary>
    ''' Speichern des Datensatzes
    ''' </summary>
    Private Sub Speichern()

        ' Both keys must be non-empty, or a warning is shown and the form stays open with nothing
        ' written.
        If UtilString.IsStringLeer(Me.HKZ) OrElse UtilString.IsStringLeer(Me.Bestellnr) Then
            EvrovanMsgBox.Show("Speichern nicht möglich, es wurden keine HKZ oder Bestellnr angegeben", EvrovanMsgBoxStyle.PictureExclamation)
            Exit Sub
        End If
        Dim rohstoff As New Artikel_Rohstoffe_Verarbeiten(Me.HKZ, Me.Bestellnr)
        rohstoff.HKZ = HKZ
        rohstoff.BestellNr = Bestellnr
        rohstoff.Merker = cbxRohstoff.Text
        ' If nothing is selected, SelectedValue is Nothing and CInt gives 0.
        rohstoff.InterneID = CInt(cbxRohstoff.SelectedValue)
        rohstoff.PreisBasis = UtilDouble.NZ(tbxPreisBasis.Text)
        rohstoff.Gewicht = UtilDouble.NZ(tbxGewicht.Text)
        rohstoff.VerarbeitungsKennzeichen = CInt(cbxVerarbeitungsKennzeichen.SelectedValue)
        rohstoff.Schreiben()
        ' Close runs only after Schreiben returns, so if the write throws, the dialog stays open.
        Me.Close()

    End Sub

#End Region

#Region "Event Handler"

#Region "Komponentenevents"

    Private Sub Bearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bearbeiten.Click
        Speichern()
    End Sub

#End Region

#End Region


End Class
