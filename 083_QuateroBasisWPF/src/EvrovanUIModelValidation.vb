' Provides a WPF ValidationRule that checks model rows against the EvrovanUIModelAttribute on each
' property: null and empty checks, string length limits and uniqueness within the row's list.
' Validate finds the model and property from what WPF passes in, either a single BindingExpression
' or a whole BindingGroup. It hands each property to ValidateModelColumn, which returns the first
' failing rule as a German message. Any other value, such as a raw proposed value, passes.
Imports Quatero.Basis.Datentypen.UtilString
Imports quatero.basis.datenbank
Imports System.Windows.Controls

Public Class EvrovanUIModelValidation

    Inherits ValidationRule
    ''' <summary>
    ''' Name of a property on the binding's data item that holds the model. When set, that name plus
    ''' a dot is removed from the binding path, and the model is read from that property by
    ''' reflection.
    ''' </summary>
    Public Property EvrovanUIModelPropertyName As String = Nothing
    Public Overrides Function Validate(ByVal value As Object, ByVal cultureInfo As System.Globalization.CultureInfo) As System.Windows.Controls.ValidationResult

        Dim vResult As System.Windows.Controls.ValidationResult = Nothing

        ' WPF passes the BindingExpression when the rule's ValidationStep is UpdatedValue or
        ' CommittedValue, so here the source model is validated rather than the entered text.
        If TypeOf value Is System.Windows.Data.BindingExpression Then

            Dim bindingExpression As System.Windows.Data.BindingExpression = CType(value, System.Windows.Data.BindingExpression)
            Dim validationPropertyName As String = bindingExpression.ParentBinding.Path.Path

            If validationPropertyName Is Nothing = False Then

                Dim EvrovanUIModelBase As EvrovanUIModelBase = Nothing

                If EvrovanUIModelPropertyName Is Nothing = False Then
                    ' Example: with EvrovanUIModelPropertyName "Kunde" and path "Kunde.Name", the
                    ' property to validate becomes "Name". Replace removes every occurrence of the
                    ' prefix, not just a leading one.
                    validationPropertyName = validationPropertyName.Replace(EvrovanUIModelPropertyName & ".", "")
                    ' in diesem Fall hat die EvrovanUIModelBase selbst keine validationProperty, sondern hat ein EvrovanUIModelBase Property 
                    If bindingExpression.DataItem Is Nothing = False Then

                        Dim contextType As Type = bindingExpression.DataItem.GetType
                        Dim prop As Reflection.PropertyInfo = contextType.GetProperty(EvrovanUIModelPropertyName)

                        If prop Is Nothing = False Then
                            EvrovanUIModelBase = TryCast(prop.GetValue(bindingExpression.DataItem, Nothing), EvrovanUIModelBase)
                            If EvrovanUIModelBase Is Nothing Then
                                Debug.Print("EvrovanUIModelValidation.Validate.BindingExpression '" & validationPropertyName & "' is not type of EvrovanUIModelBase!")
                            End If
                        Else
                            Debug.Print("EvrovanUIModelValidation.Validate.BindingExpression '" & EvrovanUIModelPropertyName & "' not found!")
                        End If

                    End If
                Else
                    ' Without EvrovanUIModelPropertyName the data item itself must be the model.
                    EvrovanUIModelBase = TryCast(bindingExpression.DataItem, EvrovanUIModelBase)
                End If


                If EvrovanUIModelBase Is Nothing = False Then

                    ' If the path does not name a validation property of the model, the value
                    ' passes.
                    Dim prop As Reflection.PropertyInfo = EvrovanUIModelBase.GetValidationProperty(validationPropertyName, EvrovanUIModelBase.GetType())

                    If prop Is Nothing = False Then
                        Return ValidateModelColumn(prop, EvrovanUIModelBase)
                    End If

                Else
                    Debug.Print("EvrovanUIModelValidation.Validate.BindingExpression Context is not type of EvrovanUIModelBase!")
                End If
            End If

        ElseIf TypeOf value Is System.Windows.Data.BindingGroup Then


            Dim bindingGroup As System.Windows.Data.BindingGroup = CType(value, System.Windows.Data.BindingGroup)
            ' Every validation property of every model in the group is checked, stopping at the
            ' first failure; items that are not models are skipped.
            For Each item In bindingGroup.Items
                Dim cEvrovanUIModelBase As EvrovanUIModelBase = TryCast(item, EvrovanUIModelBase)
                If cEvrovanUIModelBase Is Nothing = False Then

                    Dim propList As List(Of Reflection.PropertyInfo) = cEvrovanUIModelBase.GetValidationPropertys(item.GetType)
                    For Each prop In propList
                        vResult = ValidateModelColumn(prop, cEvrovanUIModelBase)
                        If vResult Is ValidationResult.ValidResult = False Then
                            Return vResult
                        End If
                    Next
                End If
            Next
        End If

        Return ValidationResult.ValidResult
    End Function

    Private Function ValidateModelColumn(prop As Reflection.PropertyInfo, rowModel As EvrovanUIModelBase) As System.Windows.Controls.ValidationResult

        ' Only the first EvrovanUIModelAttribute declared on the property counts, and a property
        ' without one passes.
        Dim EvrovanUIModelAttributeArray As EvrovanUIModelAttribute() = prop.GetCustomAttributes(GetType(EvrovanUIModelAttribute), False)

        If EvrovanUIModelAttributeArray.Count <= 0 Then
            Return ValidationResult.ValidResult
        End If

        Dim ModelAttribute As EvrovanUIModelAttribute = EvrovanUIModelAttributeArray(0)
        Dim propvalue As Object = prop.GetValue(rowModel, Nothing)

        ' Nothing and DBNull are rejected when either nulls or empty strings are disallowed, so
        ' EmptyStringAllowed = False also forbids a null value of any type.
        If ModelAttribute.NullAllowed = False OrElse ModelAttribute.EmptyStringAllowed = False Then
            If propvalue Is Nothing OrElse propvalue.Equals(DBNull.Value) Then
                Return New System.Windows.Controls.ValidationResult(False, prop.Name & " darf nicht leer sein")
            End If
        End If

        If prop.PropertyType Is GetType(String) Then

            Dim propvaluestr As String = NZ(propvalue)

            If ModelAttribute.EmptyStringAllowed = False Then
                If propvaluestr.Equals(String.Empty) Then
                    Return New System.Windows.Controls.ValidationResult(False, prop.Name & " darf nicht leer sein")
                End If
            End If

            ' A negative limit switches the length check off. Example: MinStringLength 3 rejects
            ' "ab", while -1 accepts any length; MaxStringLength works the same way.
            If Not ModelAttribute.MinStringLength < 0 Then
                If propvaluestr.Length < ModelAttribute.MinStringLength Then
                    Return New System.Windows.Controls.ValidationResult(False, prop.Name & " muss mindestens " & ModelAttribute.MinStringLength & " Zeichen lang sein")
                End If
            End If

            If Not ModelAttribute.MaxStringLength < 0 Then
                If propvaluestr.Length > ModelAttribute.MaxStringLength Then
                    Return New System.Windows.Controls.ValidationResult(False, prop.Name & " darf nicht mehr als " & ModelAttribute.MaxStringLength & " Zeichen lang sein")
                End If
            End If


        End If

        If ModelAttribute.UniqueField = True Then
            If rowModel.EvrovanUIModelList Is Nothing Then
                ' Without EvrovanUIModelList this message box appears on every validation and the
                ' value passes.
                MsgBox("UniqueField Validation kann nicht durchgeführt werden." + vbCrLf + "Die UIModelBase.UIModelList Eigenschaft ist nicht festgelegt, diese wird für die Unique Iteration benötigt.", MsgBoxStyle.Critical, "UIModelValidation Hinweis")
            Else

                If propvalue Is Nothing = False Then

                    ' Compares with every other row in EvrovanUIModelList, skipping this row by
                    ' reference so it does not clash with itself. Each row's property is looked up
                    ' by name on that row's own type. Strings compare ignoring case, other values
                    ' with Equals, and Nothing on either side never clashes.
                    For Each cItem In rowModel.EvrovanUIModelList
                        If cItem Is rowModel = False Then

                            Dim cprop As Reflection.PropertyInfo = cItem.GetType.GetProperty(prop.Name)
                            Dim propValueCheck As Object = cprop.GetValue(cItem, Nothing)

                            If propValueCheck Is Nothing = False Then
                                If propValueCheck.GetType Is GetType(String) Then
                                    Dim propValueCheckStr As String = propValueCheck
                                    If propValueCheckStr.ToLower.Equals(propvalue.ToString.ToLower) Then
                                        Return New System.Windows.Controls.ValidationResult(False, prop.Name & " muss eindeutig sein")
                                    End If
                                Else
                                    If propValueCheck.Equals(propvalue) Then
                                        Return New System.Windows.Controls.ValidationResult(False, prop.Name & " muss eindeutig sein")
                                    End If
                                End If
                            End If

                        End If
                    Next
                End If

            End If
        End If

        Return ValidationResult.ValidResult
    End Function
End Class
