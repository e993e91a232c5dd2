' Represents the stored note value for one material of an order, keyed by the parent collection's
' order number, SonstKey, status and the order's multi-offer flag. The constructor loads the
' stored value through evrovanProjektauftragSonstigeDaten and, when none is found, falls back to
' the order's DELNotierungenVorgaben entry for the material. SaveChanges writes the value back and
' RemoveFromAuftrag deletes it, each updating InAuftragGespeichert and raising PropertyChanged,
' which is exposed as the INotifyPropertyChanged event.
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class clsAuftrag_DEL_Notierung
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Exports BezugskostenAnteil, DELNotiz and MaterialArt with zero defaults; Art is not used.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)
        Dim C As New System.Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)

        C.Add(New clsXMLObjectPropertyConnector(Me, "BezugskostenAnteil", _
                                                New Double))
        C.Add(New clsXMLObjectPropertyConnector(Me, "DELNotiz", _
                                        New Double))
        C.Add(New clsXMLObjectPropertyConnector(Me, "MaterialArt", 0))

        Return C
    End Function

    ''' <summary>
    ''' Writes the exported properties under an element named DELNotiz in Ziel.
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        clsXMLObjectPropertyConnector.DoExport( _
        Ziel, _
                                            "DELNotiz", _
                                            XMLExportDefinition())
    End Sub

#Region "Properties"

    Public Property MaterialArt As TypDELNotizMaterialien

    ''' <summary>
    ''' True after a successful load or save and False after RemoveFromAuftrag; only this class
    ''' changes it.
    ''' </summary>
    Private blnInAuftragGespeichert As Boolean
    Public ReadOnly Property InAuftragGespeichert As Boolean
        Get
            Return blnInAuftragGespeichert
        End Get
    End Property

    ''' <summary>
    ''' Starts at 0.01 and is neither loaded nor saved here, only exported to XML.
    ''' </summary>
    Private dblBezugskostenAnteil As Double = 0.01

    Public Property BezugskostenAnteil As Double
        Get
            Return dblBezugskostenAnteil
        End Get
        Set(value As Double)
            dblBezugskostenAnteil = value
            PropertyChanged("BezugskostenAnteil")
        End Set
    End Property

    Private dblDELNotiz As Double

    Public Property DELNotiz As Double
        Get
            Return dblDELNotiz
        End Get
        Set(value As Double)
            dblDELNotiz = value
            PropertyChanged("DELNotiz")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets DELNotiz to the default for this material. The first matching entry wins; when none
    ''' matches, First throws, which is caught and yields 0. The field is set directly, so one
    ''' notification is raised at the end.
    ''' </summary>
    Public Sub ReadFromVorgaben()

        Dim DELNotVorgs = From s In _
           ParentCollection.Projektauftrag.DELNotierungenVorgaben _
           Where CType(s.MaterialArt, clsAuftrag_DEL_Notierung.TypDELNotizMaterialien) = MaterialArt

        Try
            dblDELNotiz = DELNotVorgs.First.DELNotierung
        Catch ex As Exception
            dblDELNotiz = 0
        End Try

        PropertyChanged("DELNotiz")

    End Sub

    ''' <summary>
    ''' Deletes the stored value but keeps DELNotiz in memory, so a later SaveChanges can write it
    ''' again.
    ''' </summary>
    Public Sub RemoveFromAuftrag()
        evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, _
                                                                   ParentCollection.AuftragNr, _
                                                                   MaterialArt, _
                                                                   ParentCollection.SonstKey, _
                                                                   ParentCollection.AuftragStatus, _
                                                                   ParentCollection.Projektauftrag.MehrereAngeboteMöglich)
        blnInAuftragGespeichert = False
        PropertyChanged("DELNotiz")
        PropertyChanged("InAuftragGespeichert")
    End Sub

    ''' <summary>
    ''' Writes the value as text in the current culture; the constructor reads it back with
    ''' Double.TryParse in the current culture.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, _
                                                                 ParentCollection.AuftragNr, _
                                                                 MaterialArt, _
                                                                 dblDELNotiz.ToString, _
                                                                 ParentCollection.SonstKey, _
                                                                 ParentCollection.AuftragStatus, _
                                                                 ParentCollection.Projektauftrag.MehrereAngeboteMöglich)
        blnInAuftragGespeichert = True
        PropertyChanged("InAuftragGespeichert")
    End Sub

    Private objParentPositionCollection As clsAuftrag_DEL_NotierungenZuStatusCollection

    Property ParentCollection() As clsAuftrag_DEL_NotierungenZuStatusCollection
        Get
            Return objParentPositionCollection
        End Get
        Set(value As clsAuftrag_DEL_NotierungenZuStatusCollection)
            objParentPositionCollection = value
        End Set
    End Property

#Region "New"

    ''' <summary>
    ''' ParentCollection must be assigned first, because the load call reads its order number,
    ''' SonstKey, status and Projektauftrag. A successful load marks the value as saved even if the
    ''' stored text does not parse, in which case DELNotiz stays 0; a failed load takes the default.
    ''' </summary>
    Public Sub New(ByVal Art As TypDELNotizMaterialien, ByVal PosCol As clsAuftrag_DEL_NotierungenZuStatusCollection)

        ParentCollection = PosCol
        MaterialArt = Art

        Dim strErgebnis As String = ""
        If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(ParentCollection.AuftragNr, _
                                                                    CType(Art, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten), _
                                                                    strErgebnis, _
                                                                    ParentCollection.SonstKey, _
                                                                    ParentCollection.AuftragStatus, _
                                                                    "-1", _
                                                                    ParentCollection.Projektauftrag.MehrereAngeboteMöglich, _
                                                                    False) Then
            Dim dblErgebnis As Double
            If Double.TryParse(strErgebnis, dblErgebnis) Then dblDELNotiz = dblErgebnis
            blnInAuftragGespeichert = True
        Else
            ReadFromVorgaben()
        End If

    End Sub
    Public Sub New()

    End Sub

#End Region

#Region "Enum Delnotizart"
    ''' <summary>
    ''' The numeric values are cast to evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten
    ''' when loading and compared with the MaterialArt of the defaults, so they must match those
    ''' keys; members are not listed in value order.
    ''' </summary>
    Enum TypDELNotizMaterialien
        Kupfer = 18
        Blei = 19
        Alu = 20
        Gold = 22
        Silber = 21
        Platin = 23 ' clsMaterialArtviewEntry.MatArtPlatin
        Wolfram = 24
        Chrom = 25
        Kadmium = 27
        Gummi = 26
        Zinn = 32
        Zink = 31
        Magnesium = 28
        Messing = 29
        Nickel = 30
        Kryptonit = 33
    End Enum
#End Region

    ''' <summary>
    ''' Private event implementing the interface; PropertyChanged raises it with the given name.
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
