Imports System.Xml
Imports System.Collections.ObjectModel

''' <summary>
''' Base of the data objects that wrap a record: read from a DataRow, saved, deleted, and copied
''' to and from XML through their export definition (clsXMLObjectPropertyConnector).
''' </summary>
Public MustInherit Class clsBaseDatenhandling
    Implements ComponentModel.INotifyPropertyChanged

    Public Event PropertyChangedEvent As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>Reports a changed property to the bound views.</summary>
    Public Overridable Overloads Sub PropertyChanged(ByVal Name As String)
        RaiseEvent PropertyChangedEvent(Me, New ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Reports a changed property. SetDirty tells whether the change is an edit of the record;
    ''' classes that track changes override this overload, the base only reports.
    ''' </summary>
    Public Overridable Overloads Sub PropertyChanged(ByVal Name As String, ByVal SetDirty As Boolean)
        PropertyChanged(Name)
    End Sub

    ''' <summary>Reports every public property as changed.</summary>
    Public Overridable Sub NotifyAllPropertiesChanged()
        RaiseEvent PropertyChangedEvent(Me, New ComponentModel.PropertyChangedEventArgs(String.Empty))
    End Sub

    Public Overridable Sub ReadFromDataRow(ByVal Row As DataRow)
    End Sub

    Public Overridable Sub SaveChanges()
    End Sub

    Public Overridable Sub Delete()
    End Sub

    ''' <summary>
    ''' The properties written to XML: every readable and writable public property of a simple
    ''' type for which XMLExportProperty answers True. Nothing when there is none.
    ''' </summary>
    Public Overridable Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
        Dim objH As New Collection(Of clsXMLObjectPropertyConnector)
        For Each P As Reflection.PropertyInfo In Me.GetType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            If P.CanRead AndAlso P.CanWrite AndAlso P.GetIndexParameters.Length = 0 AndAlso XMLExportProperty(P) Then
                objH.Add(New clsXMLObjectPropertyConnector(Me, P.Name, Nothing))
            End If
        Next
        If objH.Count = 0 Then Return Nothing
        Return objH
    End Function

    Public Overridable Function XMLExportProperty(ByVal P As Reflection.PropertyInfo) As Boolean
        Dim T As Type = P.PropertyType
        Return T.IsPrimitive OrElse T.IsEnum OrElse T Is GetType(String) OrElse T Is GetType(Date) OrElse T Is GetType(Decimal)
    End Function

    ''' <summary>Writes Wert as element Name under DestNode, as clsXMLObjectPropertyConnector does.</summary>
    Public Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As String, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        XMLWriter.WertInXMLNode(DestNode, Wert, Name, NurErzeugenWennBelegt)
    End Sub
    Public Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Double, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        XMLWriter.WertInXMLNode(DestNode, Wert, Name, NurErzeugenWennBelegt)
    End Sub
    Public Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Long, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        XMLWriter.WertInXMLNode(DestNode, Wert, Name, NurErzeugenWennBelegt)
    End Sub
    Public Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Integer, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        XMLWriter.WertInXMLNode(DestNode, Wert, Name, NurErzeugenWennBelegt)
    End Sub
    Public Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As DateTime, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        XMLWriter.WertInXMLNode(DestNode, Wert, Name, NurErzeugenWennBelegt)
    End Sub
    Private ReadOnly Property XMLWriter As clsXMLObjectPropertyConnector
        Get
            Return New clsXMLObjectPropertyConnector(Me, "")
        End Get
    End Property

    ''' <summary>Writes the export definition's values into Ziel.</summary>
    Public Overridable Sub CopyTo(ByVal Ziel As XmlNode)
        Dim objH As Collection(Of clsXMLObjectPropertyConnector) = XMLExportDefinition()
        If objH IsNot Nothing Then clsXMLObjectPropertyConnector.DoExport(objH, Ziel)
    End Sub

    ''' <summary>Reads the export definition's values from Quelle.</summary>
    Public Overridable Sub CopyFrom(ByVal Quelle As XmlNode)
        Dim objH As Collection(Of clsXMLObjectPropertyConnector) = XMLExportDefinition()
        If objH IsNot Nothing Then clsXMLObjectPropertyConnector.DoImport(objH, Quelle)
    End Sub

End Class
