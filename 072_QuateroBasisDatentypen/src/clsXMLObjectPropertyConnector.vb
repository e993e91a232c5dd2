Imports System.Collections
Imports Quatero.Basis.Interfaces
Imports System.Xml
''' <summary>Connector für einfache Ableitung eines XML Node von einer Objekt Struktur</summary>
''' <remarks>
''' Verbindet Element NodeName mit einer Property im Parentobjekt. wenn Attributname leer ist
''' wird automatisch beim Lesen eine Property instanziert und mit werten gefüllt. Wenn jedoch ein Attributname einer Property gesetzt ist.
''' so muss diese Property bereits instanziert sein weil dann nur noch der wert übertragen wird
''' also Parentobjekt.PRoperty=Wert
''' er überschreibt lediglich! Das heist beim Lesen mit Inforce = false 04.04.2012
''' </remarks>
Public Class clsXMLObjectPropertyConnector

    ''' <summary></summary>
    ''' <remarks>Objekt das die Property enthält</remarks>
    Public Property ParentObject() As Object

    ''' <summary></summary>
    ''' <remarks>Property die verknüpft wird. Sie steht im Parentobject</remarks>
    Public Property PropertyName() As String

    ''' <summary></summary>
    ''' <remarks>Nameingabe: Name des Elements</remarks>
    Public Property XMLElementname() As String
        Get
            ' An empty or unset element name falls back to the property name.
            If strXMLElementname = "" Then Return PropertyName

            Return strXMLElementname
        End Get
        Set(ByVal value As String)
            strXMLElementname = value
        End Set
    End Property

    ''' <summary></summary>
    ''' <remarks>Wert der in die Property bei der Accosziation gesetzt wird</remarks>
    Public Property DefaultValue() As Object

#Region "Common routines of the producers"
    Public Shared Function AddEvrovanSystemNode(ByVal N As System.Xml.XmlNode, ByVal ExportID As Integer, Optional ByVal Version As Integer = 1) As Xml.XmlNode
        ' The system element is appended to N and carries EXPID and Version, with Version being 1
        ' unless given.
        Dim objSystemNode As XmlNode = N.OwnerDocument.CreateElement("system")
        N.AppendChild(objSystemNode)
        SetAttribute(objSystemNode, "EXPID", ExportID)
        SetAttribute(objSystemNode, "Version", Version)
        Return objSystemNode
    End Function

#End Region

    Public Function ReadFromXMLNode(ByVal N As System.Xml.XmlNode) As Boolean
        Dim objNode As System.Xml.XmlNode
        Dim objType As Type = ParentObject.GetType
        Dim objProp As Reflection.PropertyInfo
        Dim objPersistenzobjekt As IObjectXMLPropertyConnector = TryCast(ParentObject, IObjectXMLPropertyConnector)
        Dim oReturn As Object = Nothing
        Dim blnSuccessfull As Boolean  'Prüfen ob behandeln des Knotens erfolgreich war
        For Each objNode In N.ChildNodes
            ' The match is on the full, case-sensitive name, prefix included.
            If objNode.Name = XMLElementname Then
                If Not objPersistenzobjekt Is Nothing Then
                    ' A False result skips this child, and the search goes on with the next
                    ' element of the same name.
                    blnSuccessfull = objPersistenzobjekt.WertVonXMLUebernehmen(objNode.InnerText, PropertyName, oReturn)
                Else
                    blnSuccessfull = True
                    oReturn = objNode.InnerText
                End If

                If blnSuccessfull Then
                    objProp = objType.GetProperty(PropertyName)


                    Select Case objProp.PropertyType
                        Case GetType(Double)
                            ' CDbl reads the text with the current culture, so the decimal
                            ' separator must match the one WertInXMLNode wrote. Missing or empty
                            ' text sets 0.
                            If Not oReturn Is Nothing AndAlso oReturn <> "" Then
                                objProp.SetValue(ParentObject, CDbl(oReturn), Nothing)
                            Else
                                objProp.SetValue(ParentObject, 0.0, Nothing)
                            End If
                        Case GetType(Integer)
                            If Not oReturn Is Nothing AndAlso oReturn <> "" Then
                                objProp.SetValue(ParentObject, CInt(oReturn), Nothing)
                            Else
                                objProp.SetValue(ParentObject, 0, Nothing)
                            End If
                        Case GetType(Byte)
                            If Not oReturn Is Nothing AndAlso oReturn <> "" Then
                                objProp.SetValue(ParentObject, CByte(oReturn), Nothing)
                            Else
                                ' The zero is cast to Byte because SetValue does not convert, and
                                ' a boxed Integer would not fit a Byte property.
                                objProp.SetValue(ParentObject, CByte(0), Nothing)
                            End If
                        Case GetType(Boolean)
                            If Not oReturn Is Nothing AndAlso oReturn <> "" Then
                                ' CBool accepts True/False and numeric text, where nonzero gives
                                ' True. Other text throws.
                                objProp.SetValue(ParentObject, CBool(oReturn), Nothing)
                            Else
                                objProp.SetValue(ParentObject, False, Nothing)
                            End If
                        Case GetType(String)
                            If Not oReturn Is Nothing Then
                                objProp.SetValue(ParentObject, CStr(oReturn), Nothing)
                            Else
                                ' String properties never get Nothing from here. A missing value
                                ' becomes "".
                                objProp.SetValue(ParentObject, "", Nothing)
                            End If
                        Case Else
                            ' Here ParentObject is tested, not the property value, and CopyFrom
                            ' receives the whole source node N rather than the matched child.
                            Dim objPositionsCollection As clsBasePositionCollection = TryCast(ParentObject, clsBasePositionCollection)
                            If Not objPositionsCollection Is Nothing AndAlso objPositionsCollection.CanCopyFrom(N) Then
                                objPositionsCollection.CopyFrom(N)
                            Else
                                ' SetValue does not convert, so oReturn must already have the
                                ' property's type. Without the interface it is the raw inner text.
                                objProp.SetValue(ParentObject, oReturn, Nothing)
                            End If
                    End Select
                    ' Only the first matching child whose conversion succeeds is applied. Later
                    ' elements with the same name are ignored.
                    Return True

                End If

            End If
        Next

        ' Returns False when no child matched or every conversion was refused. The property then
        ' keeps its previous value.
        Return False
    End Function

    ''' <summary>Überträgt Daten aus dem Namespace in den XML Node</summary>
    ''' <remarks></remarks>
    Public Sub WriteToXMLNode(ByVal N As System.Xml.XmlNode)
        Dim objProp As Reflection.PropertyInfo
        Dim objType As Type = ParentObject.GetType

        If PropertyName = "" Then
            'wenn der wert immer exportiert werden soll
            'Parentobjekt wird zu value

            Try
                ' With no property name the parent object itself is the value, as set up by the
                ' root node constructor.
                WertInXMLNode(N, ParentObject, XMLElementname, True)
            Catch ex As Exception
                ' Debug.Print is compiled only into debug builds, so in a release build the
                ' exception passes without any trace.
                Debug.Print(ex.Message)
            End Try
        Else

            objProp = objType.GetProperty(PropertyName)

            Try
                ' Because the value arrives typed Object, the WertInXMLNode overload is chosen at
                ' run time from its actual type, so a Date goes to the date overload and a
                ' clsBasePositionCollection to the collection one. Any exception on the way is
                ' only written to debug output, and the element is left out.
                WertInXMLNode(N, objProp.GetValue(ParentObject, Nothing), XMLElementname, True)
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
        End If

    End Sub

    Private blnImmerExportieren As Boolean = False

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As String, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        ' The element is skipped only when NurErzeugenWennBelegt is set, ImmerExportieren was not
        ' given to the constructor, and the text is empty. Every other combination writes it, even
        ' an empty string.
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert <> "" Then
            Dim objNode As XmlNode = DestNode.OwnerDocument.CreateElement(Name)
            objNode.AppendChild(CType(DestNode.OwnerDocument.CreateTextNode(Wert), XmlNode))
            DestNode.AppendChild(objNode)
        End If
    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Double, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert <> 0.0 Then
            Dim objNode As XmlNode = DestNode.OwnerDocument.CreateElement(Name)
            objNode.AppendChild(CType(DestNode.OwnerDocument.CreateTextNode(CStr(Wert)), XmlNode))
            DestNode.AppendChild(objNode)
        End If
    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Long, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert <> 0 Then
            Dim objNode As XmlNode = DestNode.OwnerDocument.CreateElement(Name)
            objNode.AppendChild(CType(DestNode.OwnerDocument.CreateTextNode(CStr(Wert)), XmlNode))
            DestNode.AppendChild(objNode)
        End If
    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Integer, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        ' Integer widths are widened to Long so that one zero test and one formatting apply to all
        ' of them.
        WertInXMLNode(DestNode, CLng(Wert), Name, NurErzeugenWennBelegt)

    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Short, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        WertInXMLNode(DestNode, CLng(Wert), Name, NurErzeugenWennBelegt)

    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As Byte, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        WertInXMLNode(DestNode, CLng(Wert), Name, NurErzeugenWennBelegt)

    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As SByte, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        WertInXMLNode(DestNode, CLng(Wert), Name, NurErzeugenWennBelegt)

    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As DateTime, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        ' Only this exact date counts as unset. DateTime's own default, 0001-01-01, is not equal
        ' to it and is still written.
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert <> #12/30/1899# Then
            Dim objNode As XmlNode = DestNode.OwnerDocument.CreateElement(Name)
            ' The T is copied literally, giving year-month-day, then T, then 24-hour time with
            ' seconds. No fraction or offset is written.
            objNode.AppendChild(CType(DestNode.OwnerDocument.CreateTextNode(Format(Wert, "yyyy-MM-ddTHH:mm:ss")), XmlNode))
            DestNode.AppendChild(objNode)
        End If
    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As clsBaseDatenhandling, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert IsNot Nothing Then
            Dim objNode As XmlNode
            ' An object that returns an export definition is written through it as a container
            ' named Name. Otherwise an empty element is created and filled by CopyTo.
            Dim objH As Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector) = Wert.XMLExportDefinition(0)
            If Not objH Is Nothing Then
                clsXMLObjectPropertyConnector.DoExport(DestNode, Name, objH)
            Else
                objNode = DestNode.OwnerDocument.CreateElement(Name)
                DestNode.AppendChild(objNode)
                If Not Wert Is Nothing Then Wert.CopyTo(objNode)
            End If
        End If
    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As System.Collections.IEnumerable, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        Dim objParentNode As XmlNode = Nothing
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert IsNot Nothing Then
            ' The container element is created on the first item, so an empty collection writes
            ' nothing even with ImmerExportieren. All items are copied into that one element, and
            ' items that are not clsBaseDatenhandling add nothing to it.
            For Each obj As Object In Wert
                If objParentNode Is Nothing Then
                    objParentNode = DestNode.OwnerDocument.CreateElement(Name)
                    DestNode.AppendChild(objParentNode)
                End If
                Dim objBasedatenhandling As clsBaseDatenhandling = TryCast(obj, clsBaseDatenhandling)

                If Not objBasedatenhandling Is Nothing Then
                    objBasedatenhandling.CopyTo(objParentNode)
                End If
            Next
        End If
    End Sub

    Sub WertInXMLNode(ByVal DestNode As XmlNode, ByVal Wert As clsBasePositionCollection, ByVal Name As String, ByVal NurErzeugenWennBelegt As Boolean)
        Dim objParentNode As XmlNode = Nothing
        If Not (NurErzeugenWennBelegt AndAlso Not blnImmerExportieren) OrElse Wert IsNot Nothing Then
            For Each obj As Object In Wert.Items
                If objParentNode Is Nothing Then
                    objParentNode = DestNode.OwnerDocument.CreateElement(Name)
                    DestNode.AppendChild(objParentNode)
                End If
                Dim objBasedatenhandling As clsBaseDatenhandling = TryCast(obj, clsBaseDatenhandling)

                If Not objBasedatenhandling Is Nothing Then
                    objBasedatenhandling.CopyTo(objParentNode)
                End If
            Next
        End If
    End Sub

    Public Shared Function GetInnerText(ByVal N As XmlNode, ByVal DefaultWert As Object) As Object
        If N Is Nothing Then Return DefaultWert
        ' An empty element returns "", not DefaultWert. InnerText joins the text of all
        ' descendants.
        Return N.InnerText
    End Function

    Public Shared Sub SetInnerText(ByVal NodeName As String, ByVal ParentNode As Xml.XmlNode, ByVal Wert As Object)
        ' The indexer finds the first child element with this name, and only that one is updated.
        If ParentNode(NodeName) Is Nothing Then
            Dim N As XmlNode = ParentNode.OwnerDocument.CreateElement(NodeName)
            N.AppendChild(CType(ParentNode.OwnerDocument.CreateTextNode(CStr(Wert)), XmlNode))
            ParentNode.AppendChild(N)
        Else
            ParentNode(NodeName).InnerText = CStr(Wert)
        End If

    End Sub

    ''' <summary>Liest einen wert aus dem Attribut eines Knotens. z.B. <element Anrede_Kurz="Herrn">....</element></summary>
    ''' <param name="N">Node der das Attribut Enthält</param>
    ''' <param name="AttribName">Name des Attributes</param>
    ''' <returns>Wert des Attributes </returns>
    ''' <remarks></remarks>
    Public Shared Function GetXmlAttribute(ByVal N As XmlNode, ByVal AttribName As String) As Object
        Dim objAttrib As XmlAttribute
        For Each objAttrib In N.Attributes
            ' Returns the XmlAttribute node itself, unlike GetAttribute, which returns its Value.
            If objAttrib.Name = AttribName Then Return objAttrib
        Next
        Return Nothing
    End Function

    Public Shared Function SetAttribute(ByVal N As XmlNode, ByVal AttribName As String, ByVal Wert As Object) As XmlNode
        Dim objAttrib As XmlAttribute
        For Each objAttrib In N.Attributes
            ' The name is compared with the qualified name, so "p:x" and "x" are different
            ' attributes. An existing attribute is overwritten in place instead of duplicated.
            If objAttrib.Name = AttribName Then
                objAttrib.Value = CStr(Wert)
                Return N
            End If
        Next
        objAttrib = N.OwnerDocument.CreateAttribute(AttribName)
        objAttrib.Value = CStr(Wert)

        N.Attributes.Append(objAttrib)
        Return N
    End Function


    Public Shared Function GetAttribute(ByVal N As XmlNode, ByVal AttribName As String, ByVal defaultWert As Object) As Object
        ' Attributes is Nothing for nodes that are not elements, such as text nodes, and then the
        ' default comes back.
        If Not N.Attributes Is Nothing Then
            Dim objAttrib As XmlAttribute
            For Each objAttrib In N.Attributes
                If objAttrib.Name = AttribName Then Return objAttrib.Value
            Next
        End If
        Return defaultWert
    End Function

    Public Shared Function CreateTextNode(ByVal objXMLOut As XmlDocument, ByVal NodeName As String, ByVal Wert As String) As XmlNode
        Return CreateNode(objXMLOut, NodeName, Wert)
    End Function

    Public Shared Function CreateNode(ByVal objXMLOut As XmlDocument, ByVal NodeName As String, ByVal Wert As Double) As XmlNode
        ' Rounds to two places in the current culture, e.g. 3.14159 gives "3.14" and 2.5 gives
        ' "2.50".
        Return CreateNode(objXMLOut, NodeName, Format(Wert, "0.00"))
    End Function

    Public Shared Function CreateNode(ByVal objXMLOut As XmlDocument, ByVal NodeName As String, ByVal Wert As String) As XmlNode
        ' For a prefixed name like "ns:Betrag" the namespace URI is taken from the xmlns:ns
        ' attribute on the document element. If that attribute is missing, the URI is "".
        If InStr(NodeName, ":") > 0 Then
            Dim n As XmlNode = objXMLOut.FirstChild
            ' Only an XML declaration is skipped. The document must have at least one child, and a
            ' comment before the root would be searched instead.
            If n.GetType Is GetType(XmlDeclaration) Then
                n = objXMLOut.ChildNodes.Item(1)
            End If
            Dim objNode As XmlNode = objXMLOut.CreateElement(NodeName, CStr(GetAttribute(n, "xmlns:" & Left(NodeName, InStr(NodeName, ":") - 1), "")))
            objNode.AppendChild(CType(objXMLOut.CreateTextNode(Wert), XmlNode))
            Return objNode
        Else
            Dim objNode As XmlNode = objXMLOut.CreateElement(NodeName)
            objNode.AppendChild(CType(objXMLOut.CreateTextNode(Wert), XmlNode))
            Return objNode
        End If
    End Function

    Public Shared Function CreateNode(ByVal objXMLOut As XmlDocument, ByVal NodeName As String, ByVal Wert As XmlNode) As XmlNode
        ' Uses the same namespace lookup as the string overload. Wert is appended as given, so a
        ' node from another document must be imported first.
        If InStr(NodeName, ":") > 0 Then
            Dim n As XmlNode = objXMLOut.FirstChild
            If n.GetType Is GetType(XmlDeclaration) Then
                n = objXMLOut.ChildNodes.Item(1)
            End If
            Dim objNode As XmlNode = objXMLOut.CreateElement(NodeName, CStr(GetAttribute(n, "xmlns:" & Left(NodeName, InStr(NodeName, ":") - 1), "")))
            objNode.AppendChild(Wert)
            Return objNode
        Else
            Dim objNode As XmlNode = objXMLOut.CreateElement(NodeName)
            objNode.AppendChild(Wert)
            Return objNode
        End If
    End Function


    Private strNameItems As String
    Private blnIsRootNode As Boolean = False
    Private strXMLElementname As String
    ''' <summary>
    ''' Verbindet ein Eigenschaft eines Objektes mit eine XML Element. Der Name wird gleich in beiden Fällen gesetzt.
    ''' Die Strings werden als CDATA gehandhabt also nicht als Text ausgewertet
    ''' </summary>
    ''' <param name="AParent">Objekt welches die Property enthält</param>
    ''' <param name="APropertyName">Property welche verknüft wird</param>
    ''' <param name="XMLElemName">Element in das scvhlaten gemappt wird. Wenn Leer so wird der Propertyname benutzt</param>
    ''' <param name="ADefaultValue">Optionaler Wert der beim Verknüpfen in die Property gesetzt wird</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal AParent As Object, ByVal APropertyName As String, ByVal XMLElemName As String, ByVal ADefaultValue As Object)
        Me.New(AParent, APropertyName, XMLElemName, ADefaultValue, "", False)
    End Sub

    ''' <summary></summary>
    ''' <param name="AParent">          Container welcher die Property enthält</param>
    ''' <param name="APropertyName">    Property </param>
    ''' <param name="XMLElemName">      Name des Elements in das gemapped wird</param>
    ''' <param name="ADefaultValue">    Wert der in die Property beim Verknüpfen gesetzt wird</param>
    ''' <param name="NameItems">        Bei List gibt es einen einen Knoten mit den Items, dies geht aber nur einfach tief weil sonst auch der name des Containers mit reingezogen werden sonst</param>
    ''' <param name="ImmerExportieren">Wenn ja so wird immer exportiert unabhängg vom wert, wenn nein so wird nur etwas aus dem Objekt in XML übertragen wenn es ein Sinnvollen Wert hat</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal AParent As Object, ByVal APropertyName As String, ByVal XMLElemName As String, ByVal ADefaultValue As Object, ByVal NameItems As String, ByVal ImmerExportieren As Boolean)
        Me.ParentObject = AParent
        PropertyName = APropertyName
        XMLElementname = XMLElemName
        DefaultValue = ADefaultValue
        strNameItems = NameItems
        ' This flag applies to every WertInXMLNode call on this instance.
        blnImmerExportieren = ImmerExportieren
    End Sub

    ''' <param name="AParent">          Container welcher die Property enthält</param>
    ''' <param name="APropertyName">    Property </param>
    Public Sub New(ByVal AParent As Object, ByVal APropertyName As String, ByVal ADefaultValue As Object)
        Me.New(AParent, APropertyName, APropertyName, ADefaultValue)
    End Sub


    ''' <param name="AParent">  Container welcher die Property enthält</param>
    ''' <param name="NodeName">    Name des Elements in das gemapped wird</param>
    Public Sub New(ByVal AParent As Object, ByVal NodeName As String)
        ' With no property name, WriteToXMLNode exports the parent object itself under NodeName.
        Me.New(AParent, "", NodeName, Nothing)
        blnIsRootNode = True
    End Sub

    ''' <summary> Der Node wird an die muster gehängt. </summary>
    ''' <param name="objH">Kollektion von Leserdefinitionen mit verknüpfungen</param>
    ''' <param name="QuellNode">Node in dem die Daten stehen. normalerweise rootnode des einlesevorgangs</param>
    ''' <remarks></remarks>
    Public Shared Sub DoImport(ByVal objH As Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector), ByVal QuellNode As System.Xml.XmlNode)
        For Each mHeader As clsXMLObjectPropertyConnector In objH
            ' Each definition searches the same source node. The result is ignored, so elements
            ' not found leave their properties untouched.
            mHeader.ReadFromXMLNode(QuellNode)
        Next
    End Sub

    ''' <summary> Der Node wird an die muster gehängt. </summary>
    ''' <param name="objH">Kollektion von Leserdefinitionen mit verknüpfungen</param>
    ''' <param name="ZielNode">Ziel Xml Node für den dann exportiert wird</param>
    ''' <remarks></remarks>
    Public Shared Sub DoExport(ByVal objH As Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector), ByVal ZielNode As System.Xml.XmlNode)
        For Each InfoDef As clsXMLObjectPropertyConnector In objH
            ' Elements are appended in the order of the definitions in objH.
            InfoDef.WriteToXMLNode(ZielNode)
        Next
    End Sub
    ''' <summary> Neuen Node mit Name NameContainerNode erzeugen und dann Exporter definition ablaufen</summary>
    ''' <param name="Ziel">Ziel für Node welcher anzulegen ist</param>
    ''' <param name="objH">Kollektion von Leserdefinitionen mit verknüpfungen</param>
    ''' <remarks></remarks>
    Public Shared Sub DoExport(ByVal Ziel As XmlNode, ByVal NameContainerNode As String, ByVal objH As Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector))
        ' The container is appended to Ziel before it is filled, so it exists even when no
        ' definition writes anything.
        Dim objKnoten As XmlNode = Ziel.OwnerDocument.CreateElement(NameContainerNode)
        Ziel.AppendChild(objKnoten)
        DoExport(objH, objKnoten)
    End Sub

    ''' <summary> Neuen Node mit Name NameContainerNode erzeugen und dann Exporter definition ablaufen</summary>
    ''' <param name="Ziel">Ziel für Node welcher anzulegen ist</param>
    ''' <param name="objH">Kollektion von Leserdefinitionen mit verknüpfungen</param>
    ''' <remarks></remarks>
    Public Shared Sub DoExportAsAttributes(ByVal Ziel As XmlNode, ByVal NameContainerNode As String, ByVal objH As Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector))
        Dim objKnoten As XmlNode = Ziel.OwnerDocument.CreateElement(NameContainerNode)
        Ziel.AppendChild(objKnoten)
        DoExport(objH, objKnoten)
    End Sub


End Class
