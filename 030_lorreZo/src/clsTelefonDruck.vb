Imports System.Data.SqlClient
Imports combit.ListLabel25

''' <summary>
''' Telephone list of addresses. Printing uses the command passed in by the caller (the addresses
''' chosen); the designer uses a sample query over all addresses, as the data sheet does.
''' </summary>
Public Class clsTelefonDruck
    Inherits clsDruckvorlage

    Private objCmdData As SqlCommand

    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(objCmdData)
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Dim xCmd As SqlCommand = createSQLCommand()
        If xCmd Is Nothing Then Return LoadDaten(xCmd)
        xCmd.CommandText = "SELECT TOP 5 Gruppe As AdrGruppe, Nummer As AdrNummer, SuchName, Name1, PLZ, Ort, Telefon, Fax, Handy As Mobil, eMail, " &
            "UserDefTelefonBezeichnung, UserDefTelefon FROM Adressen ORDER BY SuchName"
        Return LoadDaten(xCmd)
    End Function

    Sub New(ByVal objcmd As SqlCommand)
        MyBase.New(RegistrierteDruckvorlagen.DruckFormnummern.TelefonListe, "AdressenTelefonliste", "$Daten$Formular\AdressenTelefonliste.LST", LlProject.List)
        objCmdData = objcmd
    End Sub

End Class
