Imports System.Data.SqlClient
Imports combit.ListLabel25

''' <summary>
''' Short list of addresses (one line each). Printing uses the command passed in by the caller;
''' with useDesignDataset, or in the designer, a sample query over all addresses.
''' </summary>
Public Class clsKurzListeDruck
    Inherits clsDruckvorlage

    Private objCmdData As SqlCommand
    Private isDesign As Boolean

    Public Overrides Function GetDataSet() As DataSet
        If isDesign Then Return GetDesignDataSet()
        Return LoadDaten(objCmdData)
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Dim xCmd As SqlCommand = createSQLCommand()
        If xCmd Is Nothing Then Return LoadDaten(xCmd)
        xCmd.CommandText = "SELECT TOP 5 Gruppe As AdrGruppe, Nummer As AdrNummer, SuchName, Name1, PLZ, Ort, Telefon FROM Adressen ORDER BY SuchName"
        Return LoadDaten(xCmd)
    End Function

    Sub New(ByVal objcmd As SqlCommand, Optional ByVal useDesignDataset As Boolean = False)
        MyBase.New(RegistrierteDruckvorlagen.DruckFormnummern.Kurzliste, "AdressenKurzliste", "$Daten$Formular\AdressenKurzliste.LST", LlProject.List)
        objCmdData = objcmd
        isDesign = useDesignDataset
    End Sub

End Class
