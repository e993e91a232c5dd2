' Reads and writes OPD and mobile offer files for the generic file import/export base by
' delegating to clsOpenProjectDataVerarbeitung. The constructor gives the header, data and footer
' rows each their own clsOPDPositionCollection tied to this instance. ReadFile creates the
' processor on first use and keeps it, so OPDVerarbeitung returns Nothing until a file has been
' read. WriteFile builds a fresh processor on every call.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets


Public Class clsOPDImportExport
    Inherits clsBaseFileImportExport

    Private objVerarb As clsOpenProjectDataVerarbeitung

    Public Sub New()
        MyBase.New
        Datenzeilen = New clsOPDPositionCollection(Me)
        Kopfzeilen = New clsOPDPositionCollection(Me)
        Fusszeilen = New clsOPDPositionCollection(Me)
    End Sub

    Public Overrides Function CanComputeFile(ByVal FileName As String) As Boolean
        Dim Typ As clsBaseFileImportExport.TypSchnittstellendateiArt

        Typ = GetDateityp(FileName)
        Return (Typ = clsBaseFileImportExport.TypSchnittstellendateiArt.OpenProjectDocument _
                OrElse Typ = clsBaseFileImportExport.TypSchnittstellendateiArt.MobileOffer)
    End Function

    Public Overrides Function CreateNewInstance() As clsBaseFileImportExport
        Return New clsOPDImportExport
    End Function
    Public Overrides Function CreateNewElements(ByVal P As clsBaseProjektRegiePosition) As clsBaseImportExportSatz()
        Dim R(1) As clsBaseImportExportSatz

        R(1).AuftragPosition = P
        Return R
    End Function

    Public Overrides Property Dateiname() As String
        Get
            Return MyBase.Dateiname
        End Get
        Set(ByVal value As String)
            ' Raising ShowVorlaufFelder after a new file name lets bound views re-evaluate that
            ' property.
            MyBase.Dateiname = value
            PropertyChanged("ShowVorlaufFelder")
        End Set
    End Property

    Public Overrides Function ReadFile(ByVal FileName As String) As Boolean
        Try
            If objVerarb Is Nothing Then
                objVerarb = New clsOpenProjectDataVerarbeitung(Nothing)
            End If

            ' The data rows are cleared first, so a second read replaces rather than appends. Any
            ' exception is caught, and the three notifications and the True result follow either
            ' way.
            Datenzeilen.Clear()
            objVerarb.ImportFile(FileName, Datenzeilen, Nothing)

        Catch ex As Exception
        End Try

        PropertyChanged("Kopfzeilen")
        PropertyChanged("Datenzeilen")
        PropertyChanged("Fusszeilen")
        Return True
    End Function

    Public Overrides Function WriteFile(ByVal FileName As String) As Boolean
        Dim objOPDVerarb As New clsOpenProjectDataVerarbeitung(Nothing)
        Dim PosToCopyCol As Collections.ObjectModel.Collection(Of clsBaseProjektRegiePosition)
        Dim objXML As System.Xml.XmlDocument

        ' Every data row is passed as a position to copy, so the export covers the whole list.
        ' When Export returns Nothing, no file is written but True is still returned.
        PosToCopyCol = New Collections.ObjectModel.Collection(Of clsBaseProjektRegiePosition)
        For Each P As clsBaseProjektRegiePosition In Datenzeilen.Items
            PosToCopyCol.Add(P)
        Next
        objXML = objOPDVerarb.Export(Datenzeilen, PosToCopyCol, "", 1, True, True)
        If objXML IsNot Nothing Then
            objXML.Save(FileName)
        End If

        Return True
    End Function

    Public ReadOnly Property OPDVerarbeitung() As clsOpenProjectDataVerarbeitung
        Get
            Return objVerarb
        End Get
    End Property
End Class
