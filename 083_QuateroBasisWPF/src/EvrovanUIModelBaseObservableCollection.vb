' Keeps a WPF-observable list of model rows and turns its changes into typed events. Collection
' changes become added and deleted events, and property changes become ItemChanged events that
' carry primary keys and data field names. InsertItem attaches two handlers to each inserted row,
' and they share three local variables. On a duplicate primary-key value the change handler
' records the row, property and old value instead of reporting the change, and the completed
' handler then writes that old value back. The rollback only happens if the change notification
' comes before the completed notification for the same edit. Option Compare Text makes the
' property-name comparisons below ignore case.
Option Compare Text

Imports quatero.basis.datenbank.DataTableDruck
Imports System.Windows.Controls
Imports System.Collections.ObjectModel

Imports quatero.basis.datenbank
Imports Quatero.Basis.Datentypen.UtilString

Public Class EvrovanUIModelBaseObservableCollection(Of T)
    Inherits ObservableCollection(Of T)

    ''' <summary>
    ''' ItemAdded and ItemDeleted carry only the first item of a collection change, while ItemsAdded
    ''' and ItemsDeleted carry all of its items; OnCollectionChanged raises both kinds for the same
    ''' change.
    ''' </summary>
    Public Event ItemAdded(newItem As T)
    Public Event ItemsAdded(newItems As IList(Of T))
    Public Event ItemDeleted(deletedItem As T)
    Public Event ItemsDeleted(deletedItems As IList(Of T))
    ''' <summary>
    ''' keys comes from GetPrimaryKeys for the row's type, with the changed key property's entry set
    ''' to its old value. dataField is the attribute's data field name, not the property name.
    ''' </summary>
    Public Event ItemChanged(changedItem As T, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        ' The base call inserts the item and raises CollectionChanged before the type check, so a
        ' row of the wrong type still ends up in the list after the message box, only without
        ' change tracking.
        MyBase.InsertItem(index, item)
        Dim MyItem As EvrovanUIModelBase = TryCast(item, EvrovanUIModelBase)
        If MyItem Is Nothing Then
            MsgBox("Element kann nicht hinzugefügt werden => item muss vom Basistyp UIModelBase erben!", MsgBoxStyle.Critical, "UIModelBaseObservableCollection.InsertItem")
        Else
            ' Fehler wenn uniqueField Validation nicht ok
            Dim LastPropertyChangedItem As EvrovanUIModelBase = Nothing
            ' These locals, together with LastPropertyChangedItem, belong to this one inserted
            ' item and are captured by both handlers below. They hold a rejected key change from
            ' the change notification until the completed notification.
            Dim LastPropertyChanged As String = Nothing
            Dim LastPropertyOldValue As Object = Nothing
            AddHandler MyItem.PropertyValueChanged, Sub(cItem As Object, propertyName As String, propertyOldValue As Object, propertyNewValue As Object)
                                                        Dim cEvrovanUIModelBase As EvrovanUIModelBase = TryCast(cItem, EvrovanUIModelBase)
                                                        If cEvrovanUIModelBase Is Nothing Then
                                                            MsgBox("cItem ist erbt nicht von UIModelBase!", MsgBoxStyle.Critical, "UIModelBaseObservableCollection.PropertyValueChanged")
                                                        Else
                                                            Dim keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection = cEvrovanUIModelBase.GetPrimaryKeys(cItem.GetType())
                                                            If keys.Count <= 0 Then
                                                                MsgBox("PrimaryKeys sind nicht definiert!", MsgBoxStyle.Critical, "UIModelBaseObservableCollection.PropertyValueChanged")
                                                            Else
                                                                If keys.Contains(propertyName) Then
                                                                    ' The changed key's entry is given the old value, so
                                                                    ' the keys later passed to ItemChanged hold the
                                                                    ' pre-edit value of that key.
                                                                    keys(propertyName).PropertyValue = propertyOldValue
                                                                    ' Only this one key property is checked for
                                                                    ' duplicates, not the combination of all keys.
                                                                    ' Example: another row holds Name "Abc" and this row
                                                                    ' changes Name to "abc"; the check fails, the change
                                                                    ' is remembered and ItemChanged is not raised.
                                                                    If CheckPrimaryKeysUnique(keys, propertyName, propertyNewValue) = False Then
                                                                        Debug.Print("UIModelBaseObservableCollection.PropertyValueChanged primarykey is not unique")
                                                                        LastPropertyChangedItem = cEvrovanUIModelBase
                                                                        LastPropertyChanged = propertyName
                                                                        LastPropertyOldValue = propertyOldValue
                                                                        Exit Sub
                                                                    End If
                                                                End If
                                                                ' Änderung vorgenommen
                                                                If cEvrovanUIModelBase.EvrovanUIModelAttributeFields.Contains(propertyName) = True Then
                                                                    ' Only properties listed in
                                                                    ' EvrovanUIModelAttributeFields are reported, under
                                                                    ' their data field name rather than the property
                                                                    ' name.
                                                                    Dim LdataField As String = cEvrovanUIModelBase.EvrovanUIModelAttributeFields(propertyName).GetDataField()
                                                                    RaiseEvent ItemChanged(cItem, keys, LdataField, propertyNewValue)
                                                                End If
                                                            End If
                                                        End If
                                                    End Sub
            ' Runs after the change notification. If the row and property (name compared ignoring
            ' case) match the remembered change, the old value is written back with
            ' FireNotifiyPropertyChanged switched off, and the memory is cleared so the next
            ' change starts fresh.
            AddHandler MyItem.PropertyValueChangedCompleted, Sub(cItem As Object, propertyName As String, propertyOldValue As Object, propertyNewValue As Object)
                                                                 If LastPropertyChangedItem Is Nothing = False AndAlso LastPropertyChanged Is Nothing = False Then
                                                                     If cItem Is LastPropertyChangedItem AndAlso propertyName = LastPropertyChanged Then
                                                                         LastPropertyChangedItem.FireNotifiyPropertyChanged = False
                                                                         LastPropertyChangedItem.SetValidationPropertyValue(propertyName, LastPropertyOldValue)
                                                                         LastPropertyChangedItem.FireNotifiyPropertyChanged = True
                                                                         LastPropertyChangedItem = Nothing
                                                                         LastPropertyChanged = Nothing
                                                                         LastPropertyOldValue = Nothing
                                                                     End If
                                                                 End If
                                                             End Sub

        End If
    End Sub

    Protected Overrides Sub OnCollectionChanged(e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' The base call notifies CollectionChanged subscribers first, so they see the change
        ' before the typed events below.
        MyBase.OnCollectionChanged(e)

        ' Only Add and Remove are translated. Replace, Move and Reset, which Clear raises, produce
        ' none of the typed events.
        Select Case e.Action
            Case System.Collections.Specialized.NotifyCollectionChangedAction.Add
                If e.NewItems Is Nothing = False Then
                    Dim [Single] As Boolean = True
                    Dim list As New List(Of T)

                    ' Example: a change adding three valid rows raises ItemAdded once with the
                    ' first row, then ItemsAdded once with all three. Items that fail the cast are
                    ' skipped, and ItemsAdded is raised even if its list ends up empty.
                    For Each newItem As Object In e.NewItems
                        Dim newItemT As T
                        Try
                            newItemT = CType(newItem, T)
                        Catch ex As Exception
                            Debug.Print("EvrovanUIModelBaseObservableCollection.OnCollectionChanged.Add: Invalid Type")
                            newItemT = Nothing
                        End Try

                        If newItemT Is Nothing = False Then
                            If [Single] = True Then
                                RaiseEvent ItemAdded(CType(newItemT, T))
                            End If
                            [Single] = False
                            list.Add(CType(newItemT, T))
                        End If
                    Next

                    RaiseEvent ItemsAdded(list)
                End If
            Case System.Collections.Specialized.NotifyCollectionChangedAction.Remove
                If e.OldItems Is Nothing = False Then
                    Dim [Single] As Boolean = True
                    Dim list As New List(Of T)

                    ' Mirrors the Add branch: ItemDeleted gets the first removed row and
                    ' ItemsDeleted all of them.
                    For Each oldItem As Object In e.OldItems
                        Dim oldItemT As T
                        Try
                            oldItemT = CType(oldItem, T)
                        Catch ex As Exception
                            Debug.Print("EvrovanUIModelBaseObservableCollection.OnCollectionChanged.Remove: Invalid Type")
                            oldItemT = Nothing
                        End Try

                        If oldItemT Is Nothing = False Then
                            If [Single] = True Then
                                RaiseEvent ItemDeleted(CType(oldItemT, T))
                            End If
                            [Single] = False
                            list.Add(CType(oldItemT, T))
                        End If
                    Next

                    RaiseEvent ItemsDeleted(list)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returns False as soon as any model row in the collection has an equal value in a validation
    ''' property with the given name, and True when none does or the collection is empty. Strings
    ''' compare ignoring case via ToLower, other values with Equals, and rows whose value is Nothing
    ''' never clash. The edited row is itself among Items, so it clashes with itself whenever its
    ''' property already holds the new value when the event fires.
    ''' </summary>
    Private Function CheckPrimaryKeysUnique(keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, keyPropertyName As String, keyNewValue As Object) As Boolean

        For Each cItem In Items
            Dim cEvrovanUIModelBase As EvrovanUIModelBase = TryCast(cItem, EvrovanUIModelBase)
            If cEvrovanUIModelBase Is Nothing = False Then
                Dim propList As List(Of Reflection.PropertyInfo) = cEvrovanUIModelBase.GetValidationPropertys(cEvrovanUIModelBase.GetType())
                For Each prop In propList
                    ' Under Option Compare Text this name match ignores case.
                    If prop.Name = keyPropertyName Then
                        Dim keyValue As Object = prop.GetValue(cEvrovanUIModelBase, Nothing)
                        If keyValue Is Nothing = False Then
                            If keyValue.GetType() Is GetType(String) Then
                                Dim keyValueStr As String = keyValue
                                If keyValueStr.ToLower().Equals(keyNewValue.ToString.ToLower) Then
                                    Return False
                                End If
                            Else
                                If keyValue.Equals(keyNewValue) Then
                                    Return False
                                End If
                            End If
                        End If

                    End If
                Next
            Else
                Debug.Print("UIModelBaseObservableCollection.CheckPrimaryKeysUnique item is not of type EvrovanUIModelBase")
            End If
        Next

        Return True
    End Function
End Class
