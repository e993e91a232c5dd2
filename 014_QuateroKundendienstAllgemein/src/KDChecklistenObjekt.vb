' Represents one object row of a checklist in KD_CheckListenObjekte. Anlegen inserts the row and
' fills in a new ID and row number when they are not set; KDChecklisteObjektCollection holds these
' objects keyed by their ID.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient

Public Class KDChecklisteObjekt
    Public Property CheckListenObjektID() As Integer
    Public Property CheckListenID() As Integer
    Public Property ZeilenNr() As Integer
    Public Property CheckListenBasisID() As Integer
    Public Property Bezeichnung() As String

    Public Sub New()

    End Sub


    ''' <summary>
    ''' CheckListenID must be set before calling, because a missing ZeilenNr is derived from the
    ''' rows of that checklist. Returns the ID actually inserted.
    ''' </summary>
    Public Function Anlegen() As Integer
        Dim Ins As New SqlShortInsert("KD_CheckListenObjekte")


        If Me.CheckListenObjektID <= 0 Then Me.CheckListenObjektID = GetNeueCheckListenID()
        If Me.ZeilenNr <= 0 Then Me.ZeilenNr = GetNeueZeilenNr()

        Ins.AddFeldWithValue("CheckListenObjektID", Me.CheckListenObjektID)
        Ins.AddFeldWithValue("CheckListenID", Me.CheckListenID)
        Ins.AddFeldWithValue("ZeilenNr", Me.ZeilenNr)
        Ins.AddFeldWithValue("CheckListenBasisID", Me.CheckListenBasisID)
        Ins.AddFeldWithValue("Bezeichnung", Me.Bezeichnung)

        Ins.Execute()

        Return Me.CheckListenObjektID
    End Function

    ''' <summary>
    ''' The next object ID is the maximum across the whole table plus one.
    ''' </summary>
    Private Function GetNeueCheckListenID() As Integer
        Return UtilInt.NZ(KDConnect.SqlConnector.DMax("CheckListenObjektID", "KD_CheckListenObjekte", "")) + 1
    End Function

    ''' <summary>
    ''' Row numbers advance in steps of 10 within one checklist: if its highest ZeilenNr is 30, the
    ''' new object gets 40.
    ''' </summary>
    Private Function GetNeueZeilenNr() As Integer
        Return 10 + UtilInt.NZ(KDConnect.SqlConnector.DMax("ZeilenNr", "KD_CheckListenObjekte", "CheckListenID=" & Me.CheckListenID))
    End Function
End Class
Public Class KDChecklisteObjektCollection
    Inherits Collections.ObjectModel.KeyedCollection(Of Integer, KDChecklisteObjekt)

    Protected Overrides Function GetKeyForItem(item As KDChecklisteObjekt) As Integer
        Return item.CheckListenObjektID
    End Function
End Class
