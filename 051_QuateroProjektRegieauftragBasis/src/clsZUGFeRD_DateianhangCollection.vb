' Observable list of ZUGFeRD file attachments that belongs to one parent process, with lookup by
' normalized file name and collection of XRechnung messages from every attachment; Option Compare
' Text makes the name comparison in FindDateiname case-insensitive.
Option Compare Text
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports Quatero.Basis.App

Public Class clsZUGFeRD_DateianhangCollection
    Inherits ObservableCollection(Of clsZUGFeRD_Dateianhang)

    Private objParentVorgang As IProjektRegieVorgang
    Public ReadOnly Property ParentVorgang As IProjektRegieVorgang
        Get
            Return objParentVorgang
        End Get
    End Property

    ''' <summary>
    ''' The search name and each stored name are normalized by the same rule before comparing; the
    ''' first match is returned, or Nothing when none matches.
    ''' </summary>
    Public Function FindDateiname(ByVal Dateiname As String) As clsZUGFeRD_Dateianhang
        Dateiname = ProgPfad.MakeDateinameAllgemein(Dateiname)
        For Each O As clsZUGFeRD_Dateianhang In Me
            If O.FilenameAllgemein() = Dateiname Then Return O
        Next
        Return Nothing
    End Function

    Public Sub AddXRechnungMeldungen(ByVal L As List(Of clsPositionFehlerWarnung))
        For Each D As clsZUGFeRD_Dateianhang In Me
            D.AddXRechnungMeldungen(L)
        Next
    End Sub

    Public Sub New(ByVal _P As IProjektRegieVorgang)
        objParentVorgang = _P
    End Sub
End Class
