' Holds one credit-rating group as a plain data record with a numeric level, a display text and a
' traffic-light status, each exposed through a property that reads and writes its backing field.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

#Region " BonitätsGruppe "

''' <summary>
''' Bonitätsgruppe
''' </summary>
Public Class BonitätsGruppe

    ' Member-Variablen
    Private m_Stufe As Integer
    Private m_Bezeichnung As String
    Private m_Ampelfarbe As BonitätsAmpelStatus

#Region " Eigenschaften "

    ''' <summary>
    ''' Stufe
    ''' </summary>
    Public Property Stufe() As Integer
        Get
            Return m_Stufe
        End Get
        Set(ByVal Value As Integer)
            ' No range is enforced on the level: any Integer, including zero or a negative value,
            ' is stored as given.
            m_Stufe = Value
        End Set
    End Property

    ''' <summary>
    ''' Bezeichnung
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            m_Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' Ampelfarbe
    ''' </summary>
    Public Property Ampelfarbe() As BonitätsAmpelStatus
        Get
            Return m_Ampelfarbe
        End Get
        Set(ByVal Value As BonitätsAmpelStatus)
            m_Ampelfarbe = Value
        End Set
    End Property

#End Region
End Class

#End Region
