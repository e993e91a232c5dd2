' Declares the shared enumerations, a delegate for newly created addresses, a cleanup interface,
' and a map-marker type with its keyed collection. MapsTyp turns an id, a name and two colors into
' a script-style object literal. MapsTypCollection indexes those markers by id, so each id can
' appear only once.
Imports System
Imports System.Windows.Forms
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Controls

#Region "Enumerationen"

Public Enum AdrElektronRechArt
    Undefiniert
    ZUGFeRD10
    ZUGFeRD21
    ZUGFeRD21MitXRechnung
    XRechnung
    Ohne
    PDFMitXRechnung
End Enum

Public Enum AdrEingrenzFilterVerknüpfungOption
    Nix = -1
    Und = 0
    Oder = 1
End Enum

Public Enum AdrEingrenzFilterVergleichOption
    Nix = -1
    Gleich = 0
    Ungleich = 1
    KleinerAls = 2
    GroeßerAls = 3
    KleinerOderGleich = 4
    GroeßerOderGleich = 5
    VonBis = 6
    Leer = 7
    NichtLeer = 8
    Enthält = 9
End Enum

''' <summary>
''' No member has the value 1, so casting a stored 1 to this type gives an unnamed value.
''' </summary>
Public Enum AdrMwSt
    ''' <summary>
    ''' Diese Adresse kann MwSt zahlen
    ''' </summary>
    MitMwSt = 0
    InclMwSt = 2
    OhneMwSt = 3
    Para13b = 4
End Enum

Public Enum AdrArbeitszeitArt
    Ueber_Vorgabewerte_steuern = 0
    Nach_Stunden_abrechnen = 1
    Nach_Arbeitswerte_abrechnen = 2
End Enum

Public Enum AdrGruppe
    ''' <summary>
    ''' Alle and NichtVorhanden lie outside the real group numbers 1, 3, 4 and 5.
    ''' </summary>
    Alle = -1
    NichtVorhanden = 0
    Kunde = 1
    Lieferant = 3
    Personal = 4
    Baustelle = 5
End Enum

Public Enum AdrKontaktTyp
    Nix = -1
    Telefon = 1
    Handy = 2
    Fax = 3
    EMail = 4
    Hyperlink = 5
    News = 6
End Enum

Public Enum BonitätsAmpelStatus
    Aus = 0
    Grün = 1
    Gelb = 2
    Rot = 3
End Enum

#End Region

#Region "Delegates und Events"
Public Delegate Sub DelAdresseAngelegt(ByVal nAdrNeu As Adresse)

#End Region

#Region "Schnittstellen"
Public Interface IDSGVOBereinigenStarter
    Sub DSGVOBereinigen(ByVal AdrDetailCol As Collection(Of DSGVOObj))
End Interface

#End Region

#Region "User-defined Types"
Public Class MapsTyp
    Inherits Object

    Public Const DEFAULT_BACKCOLOR As String = "#f75c54"
    Public Const DEFAULT_FORECOLOR As String = "#000000"

    Public Property id As Int32
    Public Property name As String
    ''' <summary>
    ''' Defaults are set at construction and can be overwritten before GetTemplateStr is called.
    ''' </summary>
    Public Property backcolor As String = DEFAULT_BACKCOLOR
    Public Property forecolor As String = DEFAULT_FORECOLOR

    Public Sub New(ByVal id As Int32, ByVal name As String)
        Me.id = id
        Me.name = name
    End Sub

    Public Function GetTemplateStr() As String
        ' Only the name passes through MapsProvider.Encode, while id and colors are inserted as
        ' they are. For example, id 7 with default colors gives {id: 7, name: '…', backcolor:
        ' '#f75c54', forecolor: '#000000'}.
        Return "{id: " & id & ", name: '" & MapsProvider.Encode(name) & "', backcolor: '" & backcolor & "', forecolor: '" & forecolor & "'}"
    End Function
End Class

Public Class MapsTypCollection
    Inherits KeyedCollection(Of Int32, MapsTyp)

    ''' <summary>
    ''' Adding a second marker with the same id throws ArgumentException. Changing id after adding
    ''' does not update the lookup key.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As MapsTyp) As Int32
        Return item.id
    End Function
End Class

#End Region
