' Interest-list print template. Both data set overrides pass a general command from
' createSQLCommand to the base LoadDaten, and no query text is set here in either mode.
Imports System.Data.SqlClient
Imports combit.ListLabel25
Imports Quatero.Basis.Datenbank

Public Class clsInteressenListeDruck
    Inherits clsDruckvorlage


    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(getSQLCommand(False))
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLCommand(True))
    End Function


    Private Function getSQLCommand(ByVal Design As Boolean) As SqlClient.SqlCommand
        'Erstellt einen General SQLCommand
        Dim xCmd As SqlClient.SqlCommand = createSQLCommand()


        If Design Then

        Else

        End If

        Return xCmd
    End Function

    Sub New()
        ' Registers the template name, .LST path and List project type with the base.
        MyBase.New(10004, "AdressenInteressenListe", "$Daten$Formular\AdressenInteressenListe.LST", combit.ListLabel25.LlProject.List)
    End Sub

End Class
