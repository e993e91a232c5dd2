' Builds an XML description of all checklists under an Anlage in the KD tree.
' GetChecklistenWarenkorb loads the Anlage, finds its tree node and asks GetChecklisten for one
' table per checklist object. GetSpalten supplies each table's columns from the object's
' Standorte, and GetZeilen supplies its rows from the basis texts. The collected tables, with the
' Anlage ID and the macro's Bezeichnung, are serialized by XmlSerializer into an XML string.
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Xml.XPath
Imports Quatero.WebService.TelbeNia
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class KDChecklisteWarenkorbProvider
    ''' <summary>
    ''' Returns Nothing in three cases: the Anlage has no positive MakroID, it has no tree node, or
    ''' no checklist yields a table with both columns and rows. Otherwise it returns the outer XML
    ''' of the serialized root element.
    ''' </summary>
    Public Shared Function GetChecklistenWarenkorb(ausstattID As Integer) As String
        Dim anlage As New KDAnlage(ausstattID)
        anlage.Nachlesen()

        If anlage.MakroID > 0 Then
            ' The tree node is looked up for the Beschreibung object with the Anlage's ID, not for
            ' ausstattID itself.
            Dim anlageBaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, anlage.AnlageID)

            If anlageBaumID > 0 Then
                Dim chkLists As List(Of KDChecklisteWarenkorb) = GetChecklisten(anlageBaumID)
                Dim checklistenW As New KDChecklistenWarenkorb

                If chkLists.Count > 0 Then
                    checklistenW.AnlageID = anlage.AnlageID
                    ' The title comes from the macro header, not from the Anlage.
                    checklistenW.Bezeichnung = GetAnlageBez(anlage.MakroID)
                    checklistenW.Checklisten = chkLists

                    Dim node As XmlNode = SerializeCheckliste(checklistenW)
                    Return node.OuterXml
                End If
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Walks every checklist ID among the children of the tree node, and every object of each
    ''' checklist in ZeilenNr order.
    ''' </summary>
    Private Shared Function GetChecklisten(anlageBaumID As Integer) As List(Of KDChecklisteWarenkorb)
        Dim chkLists As New List(Of KDChecklisteWarenkorb)

        Dim chkListIDs As List(Of Integer) = KDBaumProviderBasis.GetChildrenObjectIDs(anlageBaumID, KDObjectTyp.Checkliste)
            Dim chkListObjs As KDChecklisteObjektCollection

        For Each chkListID As Integer In chkListIDs
            chkListObjs = KDChecklisteObjektProvider.GetChecklisteObjekte(chkListID)

            For Each kdChkLisObj As KDChecklisteObjekt In chkListObjs
                Dim chkListW As New KDChecklisteWarenkorb()

                chkListW.Bezeichnung = kdChkLisObj.Bezeichnung
                chkListW.Spalten = GetSpalten(kdChkLisObj.CheckListenObjektID)
                ' Rows are looked up by the object's CheckListenBasisID, while columns use the
                ' object's own ID, so objects sharing a basis ID share the same row texts.
                chkListW.Zeilen = GetZeilen(kdChkLisObj.CheckListenBasisID)

                ' Objects missing either columns or rows are left out, which can leave the result
                ' list empty.
                If chkListW.Spalten.Count > 0 AndAlso chkListW.Zeilen.Count > 0 Then
                    chkLists.Add(chkListW)
                End If
            Next
        Next

        Return chkLists
    End Function

    Private Shared Function GetZeilen(checkListenID As Integer) As List(Of KDChecklistenWarenkorbZeilen)
        Dim chkListZ As New List(Of KDChecklistenWarenkorbZeilen)
        Dim chkListZ1 As KDChecklistenWarenkorbZeilen

        For Each kdChkLisBasText As KDChecklistenBasisText In GetChecklisteBasisTexte(checkListenID)
            chkListZ1 = New KDChecklistenWarenkorbZeilen

            chkListZ1.ZeilenNr = kdChkLisBasText.ZeilenNr
            chkListZ1.Bezeichnung = kdChkLisBasText.Text

            chkListZ.Add(chkListZ1)
        Next

        Return chkListZ
    End Function

    Private Shared Function GetSpalten(checkListenObjID As Integer) As List(Of KDChecklistenWarenkorbSpalten)
        Dim chkListS As New List(Of KDChecklistenWarenkorbSpalten)
        Dim chkListS1 As KDChecklistenWarenkorbSpalten

        For Each kdChkListStand As KDChecklisteStandort In KDChecklisteStandortProvider.GetChecklisteStandorte(checkListenObjID)
            chkListS1 = New KDChecklistenWarenkorbSpalten

            chkListS1.Bezeichnung = kdChkListStand.Bezeichnung
            ' The column number is taken from the Standort's ZeilenNr.
            chkListS1.SpaltenNr = kdChkListStand.ZeilenNr

            chkListS.Add(chkListS1)
        Next

        Return chkListS
    End Function

    ''' <summary>
    ''' Serializes into an XmlDocument through a writer obtained from the document's navigator. The
    ''' writer is closed before DocumentElement is read, so that the appended nodes are part of the
    ''' document.
    ''' </summary>
    Private Shared Function SerializeCheckliste(checklisteW As KDChecklistenWarenkorb) As XmlNode
        Dim checklisteSerializer As XmlSerializer = New XmlSerializer(GetType(KDChecklistenWarenkorb))
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim nav As XPathNavigator = xmlDoc.CreateNavigator
        Dim xmlWrit As XmlWriter = nav.AppendChild

        xmlWrit.WriteStartDocument()
        checklisteSerializer.Serialize(xmlWrit, checklisteW)
        xmlWrit.WriteEndDocument()
        xmlWrit.Flush()
        xmlWrit.Close()

        Return xmlDoc.DocumentElement
    End Function

    ''' <summary>
    ''' Reads the basis texts of one checklist in ZeilenNr order and returns an empty collection
    ''' when the query yields no table. The collection is keyed by ID, so duplicate IDs would make
    ''' Add throw.
    ''' </summary>
    Public Shared Function GetChecklisteBasisTexte(nCheckListenID As Integer) As KDChecklistenBasisTextCollection
        Dim kdChkLBaseTex As New KDChecklistenBasisTextCollection
        Dim dTbL As DataTable
        Dim dRow As DataRow
        Dim kdChkLBaseTex1 As KDChecklistenBasisText

        dTbL = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_CheckListenBasisTexte] WHERE ChecklistenID=" &
                                    nCheckListenID & " ORDER BY ZeilenNr")
        If dTbL IsNot Nothing Then
            For Each dRow In dTbL.Rows
                kdChkLBaseTex1 = New KDChecklistenBasisText()
                kdChkLBaseTex1.ID = UtilInt.NZ(dRow("ID"))
                kdChkLBaseTex1.ChecklistenID = UtilInt.NZ(dRow("ChecklistenID"))
                kdChkLBaseTex1.ZeilenNr = UtilInt.NZ(dRow("ZeilenNr"))
                kdChkLBaseTex1.Text = UtilString.NZ(dRow("Text"))

                kdChkLBaseTex.Add(kdChkLBaseTex1)
            Next
        End If

        Return kdChkLBaseTex
    End Function

    ''' <summary>
    ''' Bezeichnung stays Nothing when the macro ID is not positive or no header row is found.
    ''' </summary>
    Private Shared Function GetAnlageBez(makroID As Integer) As String
        Dim kdMakroKopf As New KDMakroKopfBase(makroID)
        kdMakroKopf.Nachlesen()

        Return kdMakroKopf.Bezeichnung
    End Function


#Region "Hilfsklassen"
    ''' <summary>
    ''' Keys each basis text by its ID.
    ''' </summary>
    Public Class KDChecklistenBasisTextCollection
        Inherits Collections.ObjectModel.KeyedCollection(Of Integer, KDChecklistenBasisText)

        Protected Overrides Function GetKeyForItem(item As KDChecklistenBasisText) As Integer
            Return item.ID
        End Function
    End Class


    Public Class KDChecklistenBasisText
        Public Sub New()

        End Sub

        Public Property ID As Integer
        Public Property ChecklistenID As Integer
        Public Property ZeilenNr As Integer
        Public Property Text As String
    End Class
#End Region
End Class
