' Binds heating-label plant data to a project order and stores the order number in a data row, or
' in a private field when no row is set or TempMode is on. Setting the project order copies its
' number in, and the copy overrides carry that number along with the base data. XML export writes
' six properties under "Heatinglabel", but only when data is selected.
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Collections.ObjectModel

Imports Quatero.Basis.Datentypen
Imports System.Xml
Imports System.ComponentModel

Public Class clsAuftrag_HeatinglabelEntity
  Inherits clsHeatinglabel_Anlagedaten
  Implements INotifyPropertyChanged

  Private objProjektauftrag As clsProjektauftrag

  Public Shadows Property Row() As tblAuftrag_Heatinglabel.Auftrag_HeatinglabelRow
    Set(value As tblAuftrag_Heatinglabel.Auftrag_HeatinglabelRow)
      objRow = value
    End Set
    Get
      ' The cast fails if the base field holds a different row type.
      Return DirectCast(objRow, tblAuftrag_Heatinglabel.Auftrag_HeatinglabelRow)
    End Get
  End Property

  Public Property Projektauftrag() As clsProjektauftrag
    Set(value As clsProjektauftrag)
      objProjektauftrag = value
      ' A null order is stored, but AuftragNr keeps its current value.
      If value IsNot Nothing Then
        Me.AuftragNr = value.AuftragNr
      End If
    End Set
    Get
      Return objProjektauftrag
    End Get
  End Property

  Public Overrides Sub CopyFromTemp(Src As clsHeatinglabel_Anlagedaten)
    MyBase.CopyFromTemp(Src)
    ' Src must be this class or the cast throws; its private field is read directly.
    Me.AuftragNr = DirectCast(Src, clsAuftrag_HeatinglabelEntity).strAuftragNr
  End Sub

  Public Overrides Sub CopyToTemp(Src As clsHeatinglabel_Anlagedaten)
    MyBase.CopyToTemp(Src)
    Me.strAuftragNr = DirectCast(Src, clsAuftrag_HeatinglabelEntity).AuftragNr
  End Sub

  Public Overrides Sub CopyFrom(Src As clsHeatinglabel_Anlagedaten)
    MyBase.CopyFrom(Src)
    Me.AuftragNr = DirectCast(Src, clsAuftrag_HeatinglabelEntity).AuftragNr
  End Sub

  Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)
    Dim L As New Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)
    ' Each connector pairs a property name with its default: 0, or an empty string for the
    ' supplier.
    L.Add(New clsXMLObjectPropertyConnector(Me, "Anlagenfunktion", 0))
    L.Add(New clsXMLObjectPropertyConnector(Me, "Anlagentyp", 0))
    L.Add(New clsXMLObjectPropertyConnector(Me, "Einbausituation", 0))
    L.Add(New clsXMLObjectPropertyConnector(Me, "Lastprofil", 0))
    L.Add(New clsXMLObjectPropertyConnector(Me, "LieferantVerbundanlage", ""))
    L.Add(New clsXMLObjectPropertyConnector(Me, "Solarverwendung", 0))
    Return L
  End Function

  Public Overrides Sub CopyTo(Ziel As XmlNode)
    If DatenGewählt() Then
      clsXMLObjectPropertyConnector.DoExport(Ziel, "Heatinglabel", XMLExportDefinition(0))
    End If
  End Sub

  Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
  Public Overrides Sub PropertyChanged(Name As String)
    RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
  End Sub

  Dim strAuftragNr As String

  Public Property AuftragNr() As String
    Get
      ' A DBNull column comes back as an empty string through ToString.
      If Row Is Nothing OrElse TempMode Then
        Return strAuftragNr
      Else
        Return Row("AuftragNr").ToString
      End If
    End Get
    Set(ByVal value As String)
      If Row Is Nothing OrElse TempMode Then
        strAuftragNr = value
      Else
        Row("AuftragNr") = value
      End If
      PropertyChanged("AuftragNr")
    End Set
  End Property

  Public Sub New(P As clsProjektauftrag)
    me.new(P,Nothing)
  End Sub

  Public Sub New(P As clsProjektauftrag, R As tblAuftrag_Heatinglabel.Auftrag_HeatinglabelRow)
    ' The order is set while Row is still Nothing, so its number goes to the private field; once R
    ' is assigned, reads come from the row instead.
    Projektauftrag = P
    Row = R
  End Sub

End Class
