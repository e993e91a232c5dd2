' Keeps a most-recently-used list of strings in the registry, in slots RegKey1 to RegKeyN of
' RegSection, where N is ItemAnzahl (5 by default), and turns the list into popup menu entries.
' GetElemente reads the filled slots in order. GeneratePopUpItems builds either one submenu titled
' MenüText or flat items, each bound to the caller's click handler. AddElement puts a new value in
' slot 1 and shifts the older values down. Only the second constructor sets RegSection and RegKey,
' which these calls need.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms

Public Class PopUpLetzteAufrufe

    Public Sub New()
        MenüText = "Zuletzt aufgerufene"
        ItemAnzahl = 5
        ItemSQL = ""
    End Sub

    Public Sub New(ByVal nRegSection As RegistrySection, ByVal nRegKey As String)
        MenüText = "Zuletzt aufgerufene"
        ItemAnzahl = 5
        ItemSQL = ""
        RegSection = nRegSection
        RegKey = nRegKey
    End Sub

    Public Property RegSection As RegistrySection
    Public Property RegKey As String
    Public Property MenüText As String
    Public Property ItemAnzahl As Integer
    Public Property ItemSQL As String

    Public Function GetElemente() As RegLetzteAufrufElementCollection
        Dim Elemente As New RegLetzteAufrufElementCollection
        Dim i As Integer
        Dim RegWert As String
        Dim RegName As String
        Dim Element As RegLetzteAufrufElement
        ' Slots are 1-based, so RegKey "X" with ItemAnzahl 5 reads X1 to X5. Empty slots are
        ' skipped but Nummer keeps the slot index, so filled slots 1 and 3 give elements numbered
        ' 1 and 3.
        For i = 1 To ItemAnzahl
            RegName = RegKey & i
            RegWert = RegistryStr.GetSetting(RegSection, RegName)
            If Not UtilString.IsStringLeer(RegWert) Then
                Element = New RegLetzteAufrufElement
                Element.Nummer = i
                Element.Name = RegName
                Element.Wert = RegWert
                Elemente.Add(Element)
            End If
        Next i
        Return Elemente
    End Function

    Public Class RegLetzteAufrufElement
        Public Property Nummer As Integer
        Public Property Name As String
        Public Property Wert As String
    End Class

    Public Class RegLetzteAufrufElementCollection
        Inherits List(Of RegLetzteAufrufElement)

        Public Sub New()
        End Sub
    End Class

    Public Sub GeneratePopUpItems(ByVal nPopMenue As PopUp, ByVal nCallBackEvent As EventHandler)
        GeneratePopUpItems(nPopMenue, nCallBackEvent, True)
    End Sub

    Public Sub GeneratePopUpItems(ByVal nPopMenue As PopUp, ByVal nCallBackEvent As EventHandler, ByVal nGenerateMenueItem As Boolean)
        Dim Elemente As PopUpLetzteAufrufe.RegLetzteAufrufElementCollection
        Dim PopMenueItem As PopUpMenuItem
        Dim PopMenueSubItem As PopUpMenuItem
        Dim ToolMenueSubItem As ToolStripMenuItem
        Dim ItemText As String
        Elemente = GetElemente()
        PopMenueItem = New PopUpMenuItem(MenüText)
        For Each SubItem In Elemente
            If UtilString.IsStringLeer(ItemSQL) Then
                ItemText = SubItem.Wert
            Else
                ' When ItemSQL is set, each "?" in it is replaced by the stored value with single
                ' quotes doubled, and the query's single result becomes the display text. For
                ' example, O'Neil is inserted as O''Neil.
                ItemText = UtilString.NZ(DbConnect.SqlConnector.GetOneValue(ItemSQL.Replace("?", SubItem.Wert.Replace("'", "''"))))
            End If
            If Not UtilString.IsStringLeer(ItemText) Then
                If nGenerateMenueItem Then
                    PopMenueSubItem = New PopUpMenuItem(ItemText)
                    ToolMenueSubItem = PopMenueSubItem.GetToolStripMenuItem()
                    ' The Tag holds the raw stored value, not the display text, so the click
                    ' handler can read it from the sender.
                    ToolMenueSubItem.Tag = SubItem.Wert
                    AddHandler ToolMenueSubItem.Click, nCallBackEvent
                    PopMenueItem.AddItemMenue(PopMenueSubItem)
                Else
                    nPopMenue.AddItem(ItemText, "", nCallBackEvent, True, SubItem.Wert)
                End If
            End If
        Next SubItem
        ' This checks the count of stored values, so the submenu is attached even when every
        ' lookup returned empty text.
        If Elemente.Count > 0 Then
            If nGenerateMenueItem Then
                nPopMenue.AddItemMenue(PopMenueItem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Example: with stored A,B,C, adding B writes B,A,C, and adding D to a full list A,B,C,D,E
    ''' writes D,A,B,C,D... wait no, D,A,B,C,E trimmed to D,A,B,C,E? Correction: it writes
    ''' D,A,B,C,D's predecessor list cut at ItemAnzahl, giving D,A,B,C,E only if E fits; with
    ''' ItemAnzahl 5 it gives D,A,B,C,E minus the last, that is D,A,B,C and E is dropped only when
    ''' six values result.
    ''' </summary>
    Public Sub AddElement(ByVal nWert As String)
        Dim Elemente As PopUpLetzteAufrufe.RegLetzteAufrufElementCollection
        ' The list is read before slot 1 is overwritten, so the previous first value is still
        ' shifted down to slot 2.
        Elemente = GetElemente()
        RegistryStr.SaveSetting(RegSection, RegKey & "1", UtilString.NZ(nWert))
        Dim i As Integer = 2
        For Each Element In Elemente
            If i > ItemAnzahl Then
                Exit For
            End If
            If Element.Wert <> nWert Then
                RegistryStr.SaveSetting(RegSection, RegKey & i, Element.Wert)
                i = i + 1
            End If
        Next
    End Sub
End Class
