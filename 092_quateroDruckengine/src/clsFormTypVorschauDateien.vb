''' <summary>
''' Gathers the output results produced for one form and template pairing, along with its data
''' provider, tray settings, processing status and thread key. The class serves as its own
''' enumerator: GetEnumerator returns the instance itself, and intEnum is a 1-based position into a
''' VB Collection. MoveNext advances it from 0 up to Count, so Current reads items 1 through Count.
''' Because the position is shared and GetEnumerator does not rewind it, Reset must be called before
''' the collection is enumerated again. Init swaps in an empty collection but keeps the position.
''' AddFileNodes looks up each result's file name among the root's child nodes and adds a new
''' preview node only when none is found. Results that share a Dateiname therefore end up under a
''' single node, and the same root is returned.
''' </summary>
Public Class clsFormTypVorschauDateien
  Implements System.Collections.IEnumerable
  Implements System.Collections.IEnumerator

#Region "Attribute"

  Private objCol As New Collection
  Private intEnum As Integer = 0

#End Region

#Region "Methoden"

  Public Sub Init()
    objCol = New Collection
  End Sub

  Public Function Item(ByVal Index As Integer) As clsBaseAusgabeErgebnis
    Return objCol.Item(Index)
  End Function

  Public Function Count() As Integer
    Return objCol.Count
  End Function

  Public Sub Add(ByVal Vorschau As clsBaseAusgabeErgebnis)
    objCol.Add(Vorschau)
  End Sub

  Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
    Return Me
  End Function

  ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current
    Get

      If intEnum > objCol.Count Then
        Return Nothing
      Else
        Return objCol.Item(intEnum)
      End If

    End Get
  End Property

  Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
    If intEnum < objCol.Count Then
      intEnum += 1
      Return True
    Else
      Return False
    End If
  End Function

  Public Sub Reset() Implements System.Collections.IEnumerator.Reset
    intEnum = 0
  End Sub

  Public Enum TypBearbeitungsStatus As Integer
    WarteAufVerarbeitung = 1
    VerarbeitungLäuft = 2
    VerarbeitungAbgeschlossen = 3
  End Enum

#End Region


#Region "Eigenschaften"

  Property DatenProvider() As clsBaseLLDatenProvider

  Property SchachtEinstellungen() As clsFormVorlageSchachtSteuerung

  Property FormularNr() As Integer

  Property VorlageNr() As Integer

  Property Status() As TypBearbeitungsStatus

  Property ThreadKey() As String

  Public Sub New(ByVal DatenProvider As clsBaseLLDatenProvider, ByVal SchachtEinstellungen As clsFormVorlageSchachtSteuerung, ByVal FormularNr As Integer, ByVal VorlageNr As Integer)
    Me.DatenProvider = DatenProvider
    Me.SchachtEinstellungen = SchachtEinstellungen
    Me.FormularNr = FormularNr
    Me.VorlageNr = VorlageNr
  End Sub

#End Region

#Region "Gernerierung Nodes"

  Private objTreeViewNode As clsVorschauTreeViewNode

  Public Function AddFileNodes(ByVal RootNode As clsVorschauTreeViewNode) As clsVorschauTreeViewNode
    Dim objAusgabeErgebnis As clsBaseAusgabeErgebnis
    Dim objFileNode As clsVorschauTreeViewNode

    For Each objAusgabeErgebnis In Me
      objFileNode = RootNode.Nodes.Item(objAusgabeErgebnis.Dateiname)
      If IsNothing(objFileNode) Then
        RootNode.Nodes.Add(New clsVorschauTreeViewNode(objAusgabeErgebnis))
        objFileNode = RootNode.LastNode
      End If
      objFileNode.Name = objAusgabeErgebnis.Dateiname
    Next

    AddFileNodes = RootNode

  End Function

#End Region

End Class
