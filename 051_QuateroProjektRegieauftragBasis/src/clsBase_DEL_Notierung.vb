' Holds a quoted value (DELNotiz) and a procurement-cost share for one material kind, raises
' change notifications when either is set, and writes those values to XML. XMLExportDefinition
' lists the three exported properties with their defaults, and CopyTo passes that list to the
' shared export helper under the node name "DELNotiz". The material constructor stores the parent
' collection and the material before it calls the overridable ReadFromVorgaben, so an override
' already sees both values. In this class that hook and RemoveFromAuftrag do nothing.
Imports System.ComponentModel

Public Class clsBase_DEL_Notierung
Inherits clsBaseDatenhandling
Implements INotifyPropertyChanged

#Region " Declarations "

    ''' <summary>
    ''' Member values are explicit and not in declaration order; MaterialArt is one of the exported
    ''' properties, so an existing value must not be renumbered.
    ''' </summary>
    Enum TypDELNotizMaterialien
        Kupfer = 18
        Blei = 19
        Alu = 20
        Gold = 22
        Silber = 21

        Platin = 23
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
    ''' <summary>
    ''' An auto-property, so unlike the other properties, setting it raises no PropertyChanged.
    ''' </summary>
    Public Property MaterialArt As TypDELNotizMaterialien
    Private blnInAuftragGespeichert As Boolean
    ''' <summary>
    ''' New instances start with a share of 0.01 until a caller sets it.
    ''' </summary>
    Private dblBezugskostenAnteil As Double = 0.01
    Private dblDELNotiz As Double

#End Region


#Region " Functions "

    Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collections.ObjectModel.Collection(Of Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector)
        Dim colTemp As New Collections.ObjectModel.Collection(Of Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector)
        colTemp.Add(New Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector(Me, "BezugskostenAnteil", 0.0))
        colTemp.Add(New Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector(Me, "DELNotiz", 0.0))
        colTemp.Add(New Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector(Me, "MaterialArt", 0))
        Return colTemp
    End Function

    Public Overrides Sub CopyTo(Ziel As Xml.XmlNode)
        Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector.DoExport(Ziel, "DELNotiz", Me.XMLExportDefinition(0))
    End Sub

#End Region


#Region " Eigenschaften "

    Public ReadOnly Property InAuftragGespeichert As Boolean
        Get
            Return blnInAuftragGespeichert
        End Get
    End Property

    Public Property BezugskostenAnteil As Double
        Get
            Return dblBezugskostenAnteil
        End Get
        Set(value As Double)
            dblBezugskostenAnteil = value
            PropertyChanged("BezugskostenAnteil")
        End Set
    End Property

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


#Region " Konstruktoren "

    Public Overridable Sub ReadFromVorgaben()

    End Sub
    Public Overridable Sub RemoveFromAuftrag()

    End Sub

    Private objParentPositionCollection As Object
    Public Property ParentCollection As Object
        Get
            Return objParentPositionCollection
        End Get
        Set(value As Object)
            objParentPositionCollection = value
        End Set
    End Property

    ''' <summary>
    ''' ReadFromVorgaben runs during construction, before the body of any derived constructor, so an
    ''' override must not depend on state that the derived constructor sets.
    ''' </summary>
    Public Sub New(Art As TypDELNotizMaterialien, PosCol As Object)
        ParentCollection = PosCol
        MaterialArt = Art
        ReadFromVorgaben()
    End Sub

    ''' <summary>
    ''' Leaves MaterialArt at its default and ParentCollection as Nothing, and skips
    ''' ReadFromVorgaben.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region


#Region " INotifyPropertyChanged "

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Setters call this method, which raises the private event implementing
    ''' INotifyPropertyChanged.PropertyChanged, so bound clients receive the property name.
    ''' </summary>
    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region


End Class
