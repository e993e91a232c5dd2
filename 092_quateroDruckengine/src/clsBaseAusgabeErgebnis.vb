''' <summary>
''' Holds the result of one output run: the file name, the range of copies from VonExemplar to
''' BisExemplar, the page count, a storage handle, an optional image and whether the preview file
''' should be deleted. Every constructor except the parameterless one routes through the
''' five-argument constructor with an empty Image. The six-argument variant then also sets
''' AnzahlSeiten and LLStgHandle. GetAusgabeBezeichnung builds a display label: copies 2 and 4 give
''' "2. bis 4. Exemplar", while 3 and 3, or any start not below the end, give only "3. Exemplar".
''' The parameterless constructor leaves Image as "" and DeleteFile as False.
''' </summary>
Public Class clsBaseAusgabeErgebnis

#Region "Eigenschaften"

  Public Property LLStgHandle As Integer

#End Region

#Region "Konstruktoren"

  Public Sub New()

  End Sub

  Public Sub New(ByVal VonExemplar As Integer, ByVal BisExemplar As Integer, ByVal Dateiname As String)
    Me.New("", VonExemplar, BisExemplar, Dateiname, False)
  End Sub

  Public Sub New(ByVal VonExemplar As Integer, ByVal BisExemplar As Integer, ByVal Dateiname As String, ByVal DeletePreviewDatei As Boolean)
    Me.New("", VonExemplar, BisExemplar, Dateiname, DeletePreviewDatei)
  End Sub

  Public Sub New(ByVal VonExemplar As Integer, ByVal BisExemplar As Integer, ByVal Dateiname As String, ByVal DeletePreviewDatei As Boolean, ByVal AnzahlSeiten As Integer, ByVal LLStgHandle As Integer)
    Me.New("", VonExemplar, BisExemplar, Dateiname, DeletePreviewDatei)
    Me.AnzahlSeiten = AnzahlSeiten
    Me.LLStgHandle = LLStgHandle
  End Sub

  Public Sub New(ByVal Image As String, ByVal VonExemplar As Integer, ByVal BisExemplar As Integer, ByVal Dateiname As String, ByVal DeletePreviewDatei As Boolean)
    MyBase.New()
    Me.Image = Image
    Me.VonExemplar = VonExemplar
    Me.BisExemplar = BisExemplar
    Me.Dateiname = Dateiname
    Me.DeleteFile = DeletePreviewDatei
  End Sub

#End Region

#Region "Methoden"

  Public Overridable Function GetAusgabeBezeichnung() As String
    If Me.VonExemplar < Me.BisExemplar Then
      Return Me.VonExemplar & ". bis " & Me.BisExemplar & ". Exemplar"
    Else
      Return Me.VonExemplar & ". Exemplar"
    End If
  End Function

#End Region

#Region "Eigenschaften"

  Public Property Image() As String = ""

  Public Property VonExemplar() As Integer

  Public Property BisExemplar() As Integer

  Public Property Dateiname() As String

  Public Property AnzahlSeiten() As Integer

  Public Property DeleteFile() As Boolean = False

#End Region

End Class
