Imports System.Reflection
Imports System.Reflection.Emit


''' <summary>
''' Klasse zur Generierung von Objekten zu Laufzeit
''' </summary>
''' <remarks></remarks>
Public Class ObjectGenerator


    ''' <summary>
    ''' Generiert Objektinstanz-Array zu einem Datasource (Typ to Data)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function GenerateObjectArray(ByVal dtData As DataTable) As Object()

        ' Column names become property names and column types become property types. Each call
        ' emits a fresh type.
        Dim typeStruktur As Type = GenerateType(dtData)
        ' Upper bound Count - 1, so an empty table gives a zero-length array.
        Dim ret(dtData.Rows.Count - 1) As Object

        Dim idx As Integer
        For Each dr As DataRow In dtData.Rows
            ret(idx) = GenerateObjectInctance(typeStruktur, dr)
            idx = idx + 1
        Next

        Return ret

    End Function


    ''' <summary>
    ''' Generiert Typ anhand Datenstruktur (Typ to DataColumn)
    ''' </summary>
    ''' <param name="dtStruktur"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GenerateType(ByVal dtStruktur As DataTable) As Type

        Dim domain As AppDomain = AppDomain.CurrentDomain


        Dim assemblyName As New AssemblyName
        assemblyName.Name = "MyDynamicAssembly"

        ' Each call loads another run-only assembly into the current AppDomain, where it stays
        ' until the domain unloads. Types from two calls are distinct even with the same columns.
        Dim myAssemblyBuilder As AssemblyBuilder = domain.DefineDynamicAssembly(assemblyName, AssemblyBuilderAccess.Run)
        Dim myModuleBuilder As ModuleBuilder = myAssemblyBuilder.DefineDynamicModule("MyModule")
        Dim typeBuilder As TypeBuilder = myModuleBuilder.DefineType("MyDynamicObject", TypeAttributes.Public)


        For Each column As DataColumn In dtStruktur.Columns
            GenerateProperty(typeBuilder, column.ColumnName, column.DataType)
        Next

        Return typeBuilder.CreateType()
    End Function

    ''' <summary>
    ''' Erzeugung eines generischen Objektes aufgrund der Objektdefinition 
    ''' </summary>
    ''' <param name="strDefinition">
    ''' Objektdefinition als String (z.B:  Id:Int32;Name:String:Adresse:String)</param>
    ''' <remarks></remarks>
    Public Shared Function GenerateObjectInctance(ByVal strDefinition As String) As Object

        Dim domain As AppDomain = AppDomain.CurrentDomain
        Dim assemblyName As New AssemblyName
        assemblyName.Name = "MyDynamicAssembly"

        Dim myAssemblyBuilder As AssemblyBuilder = domain.DefineDynamicAssembly(assemblyName, AssemblyBuilderAccess.Run)
        Dim myModuleBuilder As ModuleBuilder = myAssemblyBuilder.DefineDynamicModule("MyModule")
        Dim myTypeBuilder As TypeBuilder = myModuleBuilder.DefineType("MyDynamicObject", TypeAttributes.Public)

        Dim tmp() As String
        ' Entries are split on ';' and then on ':'. Entries without ':' are ignored.
        Dim elem() As String = strDefinition.Split(CChar(";"))

        For Each e As String In elem
            tmp = e.Split(CChar(":"))

            If tmp.Count > 1 Then
                ' The part after ':' is not read as a type name. Every property is created as
                ' String.
                GenerateProperty(myTypeBuilder, tmp(0), GetType(System.String))
            End If
        Next

        ' The type must be created before an instance exists, so values are assigned in a second
        ' pass over the same entries.
        Dim typeStruktur As Type = myTypeBuilder.CreateType()
        Dim oInstance As Object = Activator.CreateInstance(typeStruktur)

        For Each e As String In elem
            tmp = e.Split(CChar(":"))

            If tmp.Count > 1 Then
                ' The value is the text after the first ':' minus its first character, e.g. "Name:
                ' Meier" gives "Meier". An empty part after ':' makes Right throw.
                SetPropertyValue(oInstance, tmp(0), Right(tmp(1), tmp(1).Length - 1), typeStruktur)
            End If
        Next

        Return oInstance
    End Function

    ''' <summary>
    ''' Generiert Objektinstanz auf zugrunde liegender Struktur  
    ''' </summary>
    ''' <param name="typeStruktur">Typ eines Objektes</param>
    ''' <param name="drValues">Daten als Datarow</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GenerateObjectInctance(ByVal typeStruktur As Type, ByVal drValues As DataRow) As Object

        Dim oObject As Object = Activator.CreateInstance(typeStruktur)

        Dim properties As PropertyInfo() = typeStruktur.GetProperties()
        For Each prop As PropertyInfo In properties
            ' Every property name must be a column of the row, or the DataRow indexer throws.
            SetPropertyValue(oObject, prop.Name, drValues(prop.Name), typeStruktur)
        Next

        Return oObject
    End Function

    ''' <summary>
    ''' Ergänzung des Objektaufbau durch Properties mit Get/Set-Zugriff
    ''' </summary>
    ''' <param name="myTypeBuilder">Typeobjekt, welches als Strukturobjekt dient</param>
    ''' <param name="PropertyName">Name einer Objekteigenschaft</param>
    ''' <param name="PropertyType">Datentyp einer Objekteigenschaft (z.B. System.Int32)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GenerateProperty(ByVal myTypeBuilder As TypeBuilder, ByVal PropertyName As String, ByVal PropertyType As System.Type) As TypeBuilder

        ' Private Änderungsfeld beschützen
        Dim myFieldBuilder As FieldBuilder = myTypeBuilder.DefineField(PropertyName, PropertyType, FieldAttributes.Private)

        ' Deklaration undeer der Name der zu erstellenden Property
        Dim myPropertyBuilder As PropertyBuilder = myTypeBuilder.DefineProperty(PropertyName, PropertyAttributes.HasDefault, PropertyType, New Type() {PropertyType})

        ' Erstellung der Getmethode
        Dim myGetMethodBuilder As MethodBuilder = myTypeBuilder.DefineMethod("Get" + PropertyName, MethodAttributes.Public, PropertyType, Type.EmptyTypes)
        Dim myGetILGenerator As ILGenerator = myGetMethodBuilder.GetILGenerator()

        ' Hinzufügung des Material
        myGetILGenerator.Emit(OpCodes.Ldarg_0)
        ' The getter returns the private field, which holds the type's default until set.
        myGetILGenerator.Emit(OpCodes.Ldfld, myFieldBuilder)
        myGetILGenerator.Emit(OpCodes.Ret)

        ' Setzmethode erstellen
        Dim mySetMethodBuilder As MethodBuilder = myTypeBuilder.DefineMethod("Set" + PropertyName, MethodAttributes.Public, Nothing, New Type() {PropertyType})
        Dim mySetILGenerator As ILGenerator = mySetMethodBuilder.GetILGenerator()

        ' Zuweisung des Wertes zu dem Field
        mySetILGenerator.Emit(OpCodes.Ldarg_0)
        mySetILGenerator.Emit(OpCodes.Ldarg_1)
        mySetILGenerator.Emit(OpCodes.Stfld, myFieldBuilder)
        mySetILGenerator.Emit(OpCodes.Ret)

        ' Verknüpfung der Get Set Methoden mit der neuel Property
        myPropertyBuilder.SetGetMethod(myGetMethodBuilder)
        ' Without linking these accessors, InvokeMember with GetProperty or SetProperty cannot
        ' find the property.
        myPropertyBuilder.SetSetMethod(mySetMethodBuilder)

        Return myTypeBuilder
    End Function

    ''' <summary>
    ''' Übergabe eines Wertes an eine Objekteigenschaft
    ''' </summary>
    ''' <param name="obj">Objekt dem ein Wert übergeben wird</param>
    ''' <param name="PropertyName">Name der Objekteigenschaft</param>
    ''' <param name="Value">Wert</param>
    ''' <param name="typeStruktur">Typ des Objektes</param>
    Public Shared Sub SetPropertyValue(ByVal obj As Object, ByVal PropertyName As String, ByVal Value As Object, ByVal typeStruktur As Type)

        ' An unknown property name makes GetProperty return Nothing, and reading PropertyType then
        ' throws.
        Dim PropertyType As Type = typeStruktur.GetProperty(PropertyName).PropertyType

        Dim o As Object = Value
        Try
            ' Object-typed properties take the value unchanged, including DBNull.
            If PropertyType IsNot GetType(Object) Then
                ' DBNull leaves the property at its current value.
                If TypeOf Value Is DBNull Then
                    Exit Sub
                End If
                o = Convert.ChangeType(Value, PropertyType)
            End If

        Catch ex As FormatException
            ' Only values that fail to parse are skipped silently. Cast and overflow errors from
            ' ChangeType still propagate.
            Exit Sub
        End Try

        typeStruktur.InvokeMember(PropertyName, BindingFlags.SetProperty, Nothing, obj, New Object() {UtilTypen.NZ(o)})

    End Sub

    ''' <summary>
    ''' Gibt einen Eigenschaftswert eines Objektes zurück
    ''' </summary>
    ''' <param name="obj">Objekt</param>
    ''' <param name="PropertyName">Name der Objekteigenschaft</param>
    ''' <param name="typeStruktur">Typ eines Objektes</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetPropertyValue(ByVal obj As Object, ByVal PropertyName As String, ByVal typeStruktur As Type) As Object
        ' Works only for readable properties without index parameters.
        Return typeStruktur.InvokeMember(PropertyName, BindingFlags.GetProperty, Nothing, obj, New Object() {})
    End Function

    ''' <summary>
    ''' Es wird geprüft ob zwei Objekte vom selben Typ sind und gleiche Werte besitzen 
    ''' </summary>
    ''' <param name="object1"></param>
    ''' <param name="object2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function HaveObjectsSameValues(ByVal object1 As Object, ByVal object2 As Object) As Boolean
        ' TypeName gives only the short name, so all types built here (all named MyDynamicObject)
        ' pass this check. The count and value checks below decide.
        If TypeName(object1) = TypeName(object2) Then
            Dim listProperty1 As List(Of ObjectProperty) = GetPropertysOfObject(object1)
            Dim listProperty2 As List(Of ObjectProperty) = GetPropertysOfObject(object2)

            If listProperty1.Count = listProperty2.Count Then
                If listProperty1.Count = 0 Then
                    Return True
                Else
                    Dim idx As Integer
                    For Each p As ObjectProperty In listProperty1
                        ' Values are matched by position, not by name, using Visual Basic
                        ' late-bound comparison rather than Equals.
                        If p.Value <> listProperty2(idx).Value Then
                            Return False
                        End If
                        idx = idx + 1
                    Next
                    Return True
                End If
            Else
                Return False
            End If


        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Listet alle Werte der properies eines Objektes
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetPropertysOfObject(ByVal obj As Object) As List(Of ObjectProperty)
        ' obj must not be Nothing. The list follows the order returned by GetProperties.
        Dim lis As New List(Of ObjectProperty)

        Dim oObject As Object
        Dim objektTyp As Type = obj.GetType()
        For Each prop As PropertyInfo In objektTyp.GetProperties()

            oObject = GetPropertyValue(obj, prop.Name, objektTyp)

            lis.Add(New ObjectProperty(prop.Name(), oObject, prop.PropertyType))
        Next

        Return lis

    End Function


End Class
