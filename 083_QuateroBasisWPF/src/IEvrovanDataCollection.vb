''' <summary>
''' A collection shown in an EvrovanDataGrid that decides itself which selected items the Delete
''' key may remove, asks before removing them and hears of the deletion afterwards.
''' </summary>
Public Interface IEvrovanDataCollection
    Property AuftragNr As String
    Property SonstKey As String
    Function ItemAllowDelete(Item As Object) As Boolean
    Function ItemsLoeschenFrage(Items As IList) As Boolean
    Sub AfterDelete()
    Sub RaiseEvent_AnzahlSelectedChanged()
    Sub RaiseEvent_AnzahlSelected1Changed()
End Interface
