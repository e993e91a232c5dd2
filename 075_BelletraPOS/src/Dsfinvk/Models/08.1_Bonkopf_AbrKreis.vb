' Describes the allocation_groups.csv export for Z-report evaluations. Export creates the export
' file and writes one semicolon-separated header row, whose columns match the properties that hold
' a receipt's Z-report keys and its allocation group.
Namespace Dsfinvk.Models
    ''' <summary>
    ''' 4.1.8 allocation_goups.csv (Abrechungskreise)
    ''' Abrechungskreise. Wird nur bei der Z1 – Auswertung (Kassenabschlusstyp = „Z-Report“) befüllt.
    ''' </summary>
    Public Class Bonkopf_AbrKreis
        Inherits DsFinVK_ExportBase

        Public Overrides Property Dateiname As String

        Public Sub New()
            Dateiname = "allocation_groups.csv"

        End Sub

        Public Function LoadDaten(VonDatum As DateTime, BisDatum As DateTime) As List(Of Bonkopf_AbrKreis)

            Dim lst As New List(Of Bonkopf_AbrKreis)

            Return lst

        End Function


        Public Sub Export()

            CreateExportFile()
            ' The header columns are in the order Z_KASSE_ID, Z_ERSTELLUNG, Z_NR, BON_ID and
            ' ABRECHNUNGSKREIS, so any row writer for this file has to follow the same order.
            WriteExportData("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;ABRECHNUNGSKREIS" & vbNewLine)
        End Sub

        Public Overrides Function GetLine() As String

            Return ""
        End Function

        Public Property Abrechnungskreis As String
        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String
        Public Property Bon_Nr As Integer
        Private _Bon_Id As Integer
        ''' <summary>
        ''' Bon_Id is exposed as text but stored in an Integer field. The setter converts the
        ''' incoming string to a number, so non-numeric text raises a conversion error, and the
        ''' getter returns the stored number as text.
        ''' </summary>
        Public Property Bon_Id As String
            Get
                Return _Bon_Id
            End Get
            Set(value As String)
                _Bon_Id = value
            End Set
        End Property

    End Class

End Namespace
