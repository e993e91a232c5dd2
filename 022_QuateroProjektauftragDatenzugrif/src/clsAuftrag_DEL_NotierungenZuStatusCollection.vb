' Holds one note per material for an order under a given status and key. The constructor builds
' all notes from clsDELNotizMaterialienCollection, and SaveChanges saves them together.
Imports Quatero.ProjektRegieauftrag.Basis

Imports System.Collections.ObjectModel

Public Class clsAuftrag_DEL_NotierungenZuStatusCollection
    Inherits ObservableCollection(Of clsAuftrag_DEL_Notierung)

    Public Property Projektauftrag As clsProjektauftrag

    Public ReadOnly Property AuftragNr As String
        Get
            Return Projektauftrag.AuftragNr
        End Get
    End Property


    ' Für Saveneue 
    Public Property AuftragStatus As evrovanProjektauftrag.TypAuftragStatus

    Public Property SonstKey As String

    Public Sub SaveChanges()
        For Each DELNot As clsAuftrag_DEL_Notierung In Me
            DELNot.SaveChanges()
        Next
    End Sub

    ''' <summary>
    ''' Projektauftrag, AuftragStatus and SonstKey are set before the items are created, because
    ''' each item's constructor immediately loads its stored value using them.
    ''' </summary>
    Public Sub New( _
    ByVal PJ As  clsProjektauftrag, _
    Optional ByVal AAuftragStatus As  evrovanProjektauftrag.TypAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusNichtFestgelegt, _
    Optional ByVal ASonstKey As String = "")

        Dim AM As New clsDELNotizMaterialienCollection
        Projektauftrag = PJ
        AuftragStatus = AAuftragStatus
        SonstKey = ASonstKey

        For Each ZT As clsZeilentyp In AM
            Me.Add(New clsAuftrag_DEL_Notierung(ZT.Zeilentyp, Me))
        Next
    End Sub


End Class
