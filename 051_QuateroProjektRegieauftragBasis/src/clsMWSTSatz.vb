' Holds one rate record with an ID, a label, a counter account and a percentage, and supports data
' binding. The setters of Bezeichnung, GegenKonto and the rate raise INotifyPropertyChanged
' through the overridden PropertyChanged hook. CopyTo writes the ID, percentage and label into an
' XML tree as a MWSTSatz element.
Imports System.ComponentModel

Public Class clsMWSTSatz
    Inherits clsBaseDatenhandling
    Implements INotifyPropertyChanged

    Private intID As Byte
    ''' <summary>
    ''' Setting ID raises no change notification, unlike the other setters.
    ''' </summary>
    Public Overridable Property ID() As Byte
        Get
            Return intID
        End Get
        Set(value As Byte)
            intID = value
        End Set
    End Property

    Private strBezeichnung As String = ""
    Public Overridable Property Bezeichnung() As String
        Get
            Return strBezeichnung
        End Get
        Set(ByVal value As String)
            strBezeichnung = value
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    Private strGegenKonto As String = ""
    Public Overridable Property GegenKonto() As String
        Get
            Return strGegenKonto
        End Get
        Set(ByVal value As String)
            strGegenKonto = value
            PropertyChanged("GegenKonto")
        End Set
    End Property

    Private dblMWSTSatzProzent As Double = 0
    ''' <summary>
    ''' The percentage is the stored form of the rate. The setter notifies both MWSTSatzDezimal and
    ''' MWSTSatzProzent because the decimal view is computed from it.
    ''' </summary>
    Public Overridable Property MWSTSatzProzent() As Double
        Get
            Return dblMWSTSatzProzent
        End Get
        Set(ByVal value As Double)
            dblMWSTSatzProzent = value
            PropertyChanged("MWSTSatzDezimal")
            PropertyChanged("MWSTSatzProzent")
        End Set
    End Property

    ''' <summary>
    ''' Computed view of the same rate: 19 percent reads as 0.19. Writing 0.07 stores 7 through the
    ''' MWSTSatzProzent setter, so both notifications fire.
    ''' </summary>
    Public Property MWSTSatzDezimal() As Double
        Get
            Return MWSTSatzProzent / 100
        End Get
        Set(ByVal value As Double)
            MWSTSatzProzent = value * 100
        End Set
    End Property

    ''' <summary>
    ''' Ziel must belong to a document, because the element is created through Ziel.OwnerDocument,
    ''' and that is Nothing when Ziel is itself an XmlDocument.
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        Dim n As System.Xml.XmlNode

        'instanz
        n = Ziel.OwnerDocument.CreateElement("MWSTSatz")

        Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector.SetAttribute(n, "ID", ID)
        Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector.SetAttribute(n, "Prozent", MWSTSatzProzent)
        Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector.SetAttribute(n, "Bez", Bezeichnung)

        Ziel.AppendChild(n)
    End Sub

    ''' <summary>
    ''' Percentage and label are assigned to the fields directly, so no PropertyChanged events fire
    ''' during construction, and the ID setter raises none either.
    ''' </summary>
    Public Sub New(ID As Integer, MWSTProzent As Double, ABezeichnung As String)
        Me.ID = ID
        dblMWSTSatzProzent = MWSTProzent
        strBezeichnung = ABezeichnung
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The interface event is implemented privately under another name, so subscribers reach it
    ''' only through INotifyPropertyChanged. The overridden PropertyChanged sub is the only place it
    ''' is raised.
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Overrides Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
