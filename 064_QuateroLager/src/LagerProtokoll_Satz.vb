''' <summary>
''' One row of the booking log table Lager_Buchungsprotokoll. Init sets defaults, stamping the
''' current ProgID so new rows belong to this program instance. Schreiben inserts through
''' SqlShortInsert via SatzBesetzen, which passes every field except ID. Lesen returns the table's
''' rows filtered by warehouse, article or both, ordered by ID. PopertiesBesetzen fills the object
''' from the first row of a table.
''' </summary>
Public Class LagerProtokoll_Satz
  Public Property ID() As Int32
  Public Property ProgID() As String
  Public Property Lager() As Int32
  Public Property ArtikelIdent() As Int32
  Public Property Menge() As Double
  Public Property LagerMenge() As Double
  Public Property MinBestand() As Double
  Public Property Beschreibung() As String

  ''' <summary>
  ''' Every property is reset, and ProgID takes the current program id, so a fresh record is always
  ''' tied to the running instance.
  ''' </summary>
  Public Sub Init()
    ID = 0
    Lager = 0
    ArtikelIdent = 0
    ProgId = Quatero.Artikel.Daten.SharedFunktionen.GetProgId()
    ArtikelIdent = 0
    Menge = 0
    LagerMenge = 0
    MinBestand = 0
    Beschreibung = ""
  End Sub

  ''' <summary>
  ''' Reads only row 0. An empty table raises inside Try, which shows a message and returns False.
  ''' Beschreibung is filled from the column Kommission.
  ''' </summary>
  Private Function PopertiesBesetzen(dt As DataTable) As Boolean
    Try
      Me.ID = Basis.Datentypen.UtilInt.NZ(dt.Rows(0)("ID"))
      Me.Lager = Basis.Datentypen.UtilInt.NZ(dt.Rows(0)("Lager"))
      Me.ArtikelIdent = Basis.Datentypen.UtilInt.NZ(dt.Rows(0)("ArtikelIdent"))
      Me.Beschreibung = Basis.Datentypen.UtilString.NZ(dt.Rows(0)("Kommission"))
      Me.Menge = Basis.Datentypen.UtilDouble.NZ(dt.Rows(0)("Menge"))
      Me.LagerMenge = Basis.Datentypen.UtilDouble.NZ(dt.Rows(0)("LagerMenge"))
      Me.MinBestand = Basis.Datentypen.UtilDouble.NZ(dt.Rows(0)("MinBestand"))
      Return True
    Catch ex As Exception
      Basis.Forms.EvrovanMsgBox.Show(ex.ToString)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Adds each field as a name/value pair, then executes. ID is not sent, so the database must
  ''' supply it.
  ''' </summary>
  Private Function SatzBesetzen(sql As Basis.Datenbank.ISqlShortCommand) As Boolean
    Try
      sql.AddFeldWithValue("Lager", Me.Lager)
      sql.AddFeldWithValue("ArtikelIdent", Me.ArtikelIdent)
      sql.AddFeldWithValue("Menge", Me.Menge)
      sql.AddFeldWithValue("LagerMenge", Me.LagerMenge)
      sql.AddFeldWithValue("MinBestand", Me.MinBestand)
      sql.AddFeldWithValue("Beschreibung", Me.Beschreibung)
      sql.AddFeldWithValue("ProgId", Me.ProgID)
      sql.Execute()
      Return True
    Catch ex As Exception
      Basis.Forms.EvrovanMsgBox.Show(ex.ToString)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Returns False without touching the database when Lager or ArtikelIdent counts as empty under
  ''' NumLeer.
  ''' </summary>
  Public Function Schreiben() As Boolean
    Dim bResult As Boolean = False
    Try
      If Basis.Datentypen.UtilInt.NumLeer(Me.Lager) = False AndAlso _
         Basis.Datentypen.UtilInt.NumLeer(Me.ArtikelIdent) = False Then
        Dim sql As New Basis.Datenbank.SqlShortInsert("Lager_Buchungsprotokoll")
        bResult = SatzBesetzen(sql)
      End If
    Catch ex As Exception
      Basis.Forms.EvrovanMsgBox.Show(ex.ToString)
      bResult = False
    End Try
    Return bResult
  End Function

  Enum enumLeseArt
    Lager = 1
    ArtikelIdent
    LagerUndArtikelIdent
  End Enum

  ''' <summary>
  ''' Filters use the Lager and ArtikelIdent currently set on this object. Both an unmatched Leseart
  ''' and any error return Nothing, so callers must check for it.
  ''' </summary>
  Public Function Lesen(ByVal Leseart As enumLeseArt, Optional ByVal WhereStatement As String = "") As DataTable
    Try
      Select Case Leseart
        Case enumLeseArt.Lager
          Return Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData("SELECT  * FROM Lager_BuchungsProtokoll WHERE Lager=" + Me.Lager.ToString + " ORDER BY ID")
        Case enumLeseArt.ArtikelIdent
          Return Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData("SELECT  * FROM Lager_BuchungsProtokoll WHERE ArtikelIdent=" + Me.ArtikelIdent.ToString + " ORDER BY ID")
        Case enumLeseArt.LagerUndArtikelIdent
          Return Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData("SELECT  * FROM Lager_BuchungsProtokoll WHERE Lager=" + Me.Lager.ToString + " AND ArtikelIdent=" + Me.ArtikelIdent.ToString + " ORDER BY ID")
      End Select
      Return Nothing
    Catch ex As Exception
      Basis.Forms.EvrovanMsgBox.Show(ex.ToString)
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Runs Init so ProgID is set before any property is assigned.
  ''' </summary>
  Public Sub New()
    Init()
  End Sub
End Class
