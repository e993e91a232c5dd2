' Defines a List & Label list print template, registered as 10007 under the name AdressenStatistik
' with its .LST project file. Its print and designer data sets both come from LoadDaten, which
' runs the command that getSQLCommand builds.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports combit.ListLabel25
Public Class clsStatistikDruck
    Inherits clsDruckvorlage

    Public Sub New()
        MyBase.New(10007, "AdressenStatistik", "$Daten$Formular\AdressenStatistik.LST", LlProject.List)
    End Sub


    Public Overrides Function GetDataSet() As System.Data.DataSet
        Return LoadDaten(getSQLCommand)
    End Function

    Public Overrides Function GetDesignDataSet() As System.Data.DataSet
        ' The designer path passes True, so getSQLCommand can build a different command for the
        ' designer than for printing.
        Return LoadDaten(getSQLCommand(True))
    End Function

    Private Function getSQLCommand(Optional ByVal Design As Boolean = False) As SqlCommand

        Dim comm As SqlCommand = createSQLCommand()
        If Design = False Then

        Else

        End If

        Return comm

    End Function

End Class
