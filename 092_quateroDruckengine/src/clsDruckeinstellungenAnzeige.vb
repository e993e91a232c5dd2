' Grid whose LoadData hands the form and template numbers to a new clsProjektRegieDruckerSchacht's
' LoadDruckForm.
Imports System.Windows.Forms

Public Class clsDruckeinstellungenAnzeige
    Inherits System.Windows.Forms.DataGridView
    Public Sub LoadData(ByVal FormNummer As Integer, ByVal VorlageNr As Integer)
        Dim objZugriff As New clsProjektRegieDruckerSchacht
        objZugriff.LoadDruckForm(FormNummer, VorlageNr)

    End Sub
End Class
