' Holds one address of a project order (name, contact and up to three bank accounts) as string
' values keyed by field name, and moves it to and from the database. Every property reads and
' writes the private collection through GetValue and SetValue, which also set Dirty and raise
' PropertyChanged. The address row is selected by the order number and the subclass's DatenGruppe.
' Bank fields are saved and loaded separately as numbered GAEB values. Projektauftrag must be set
' before ReadFromDB or SaveToDB runs; the constructor taking an order sets it and loads at once.
Option Compare Text
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datenbank

Public MustInherit Class clsGAEBAdresse
  Inherits clsBaseDatenhandling

  ''' <summary>
  ''' One key/value pair stored in the collection, which keeps the field name alongside its value.
  ''' </summary>
  Private Class clsListElement
    Public Property Key As String
    Public Property Value As String
    Public Sub New(ByVal AKey As String, ByVal Wert As String)

      Key = AKey
      Value = Wert
    End Sub
  End Class
  ''' <summary>
  ''' Each subclass returns a fixed value that selects its row in Auftrag_Adr and its GAEB values,
  ''' so two address kinds of one order never overwrite each other.
  ''' </summary>
  Public MustOverride ReadOnly Property DatenGruppe() As clsGAEBTools.TypGAEBZusatzTextArten
  Public Property Projektauftrag As clsProjektauftrag      'Wird für SaveToDB benötigt

  ''' <summary>
  ''' Field name to clsListElement. Missing keys read as "", so a new object reports every property
  ''' as empty.
  ''' </summary>
  Private m_objColDaten As New Collection()

  ''' <summary>
  ''' Counts calls to AddBankverbindung; the first call writes bank 1. Nothing else resets or reads
  ''' it.
  ''' </summary>
  Private m_intAnzahlBank As Integer
  ''' <summary>
  ''' True only when these eight fields are all empty; Strasse, PLZ and the bank fields are not
  ''' checked.
  ''' </summary>
  Public Function Leer() As Boolean
    Return (Anrede = "" AndAlso AnsprPartner = "" AndAlso Bemerkung = "" AndAlso eMail = "" AndAlso Fax = "" _
              AndAlso Name1 = "" AndAlso Name2 = "" AndAlso Ort = "")
  End Function
#Region "Properties"


  ''' <summary>
  ''' Constant 3, matching the 1 To 3 loop in SaveToDB.
  ''' </summary>
  Public ReadOnly Property AnzahlBankverbindungen As Integer
    Get
      Return 3
    End Get
  End Property


  ''' <summary>
  ''' Every plain property below follows this pattern: the getter returns "" when unset, and the
  ''' setter marks the object dirty.
  ''' </summary>
  Public Property Anrede() As String
    Get
      Return GetValue("Anrede")
    End Get
    Set(ByVal value As String)
      SetValue("Anrede", value)
    End Set
  End Property


  Public Property Suchname As String
    Get
      Return GetValue("Suchname")
    End Get
    Set(ByVal value As String)
      SetValue("Suchname", value)
    End Set
  End Property

  Public Property Strasse As String
    Get
      Return GetValue("Strasse")
    End Get
    Set(ByVal value As String)
      SetValue("Strasse", value)
    End Set
  End Property

  Public Property Land As String
    Get
      Return GetValue("Land")
    End Get
    Set(ByVal value As String)
      SetValue("Land", value)
    End Set
  End Property

  Public Property PLZ As String
    Get
      Return GetValue("PLZ")
    End Get
    Set(ByVal value As String)
      SetValue("PLZ", value)
    End Set
  End Property


  Public Property Ort As String
    Get
      Return GetValue("Ort")
    End Get
    Set(ByVal value As String)
      SetValue("Ort", value)
    End Set
  End Property

  Public Property Telefon As String
    Get
      Return GetValue("Telefon")
    End Get
    Set(ByVal value As String)
      SetValue("Telefon", value)
    End Set
  End Property

  Public Property Fax As String
    Get
      Return GetValue("Fax")
    End Get
    Set(ByVal value As String)
      SetValue("Fax", value)
    End Set
  End Property

  Public Property Handy As String
    Get
      Return GetValue("Handy")
    End Get
    Set(ByVal value As String)
      SetValue("Handy", value)
    End Set
  End Property

  Public Property Bemerkung As String
    Get
      Return GetValue("Bemerkung")
    End Get
    Set(ByVal value As String)
      SetValue("Bemerkung", value)
    End Set
  End Property

  Public Property zuHaenden As String
    Get
      Return GetValue("zuHaenden")
    End Get
    Set(ByVal value As String)
      SetValue("zuHaenden", value)
    End Set
  End Property

  Public Property LandBez As String
    Get
      Return GetValue("LandBez")
    End Get
    Set(ByVal value As String)
      SetValue("LandBez", value)
    End Set
  End Property

  Public Property ILN As String
    Get
      Return GetValue("ILN")
    End Get
    Set(ByVal value As String)
      SetValue("ILN", value)
    End Set
  End Property

  Public Property AnsprPartner As String
    Get
      Return GetValue("AnsprPartner")
    End Get
    Set(ByVal value As String)
      SetValue("AnsprPartner", value)
    End Set
  End Property

  Public Property eMail As String
    Get
      Return GetValue("eMail")
    End Get
    Set(ByVal value As String)
      SetValue("eMail", value)
    End Set
  End Property

  Public Property UStIdent As String
    Get
      Return GetValue("UStIdent")
    End Get
    Set(ByVal value As String)
      SetValue("UStIdent", value)
    End Set
  End Property

  Public Property Name1 As String
    Get
      Return GetValue("Name1")
    End Get
    Set(ByVal value As String)
      SetValue("Name1", value)
    End Set
  End Property

  Public Property Name2 As String
    Get
      Return GetValue("Name2")
    End Get
    Set(ByVal value As String)
      SetValue("Name2", value)
    End Set
  End Property

  Public Property Name3 As String
    Get
      Return GetValue("Name3")
    End Get
    Set(ByVal value As String)
      SetValue("Name3", value)
    End Set
  End Property

  Public Property Name4 As String
    Get
      Return GetValue("Name4")
    End Get
    Set(ByVal value As String)
      SetValue("Name4", value)
    End Set
  End Property


  ''' <summary>
  ''' Default property, so adr(n) reads bank n's name. Keys are built as "Bank" &amp; n &amp;
  ''' ".Bez", so any integer n is accepted, but SaveToDB writes only banks 1 to 3.
  ''' </summary>
  Default Public Property Bank_Bez(ByVal intBankNr As Integer) As String
    Get
      Return GetValue("Bank" & intBankNr & ".Bez")
    End Get
    Set(ByVal value As String)
      SetValue("Bank" & intBankNr & ".Bez", value)
    End Set
  End Property

  Public Property Bank_BLZ(ByVal intBankNr As Integer) As String
    Get
      Return GetValue("Bank" & intBankNr & ".BLZ")
    End Get
    Set(ByVal value As String)
      SetValue("Bank" & intBankNr & ".BLZ", value)
    End Set
  End Property


  Public Property Bank_KontoNr(ByVal intBankNr As Integer) As String
    Get
      Return GetValue("Bank" & intBankNr & ".KontoNr")
    End Get
    Set(ByVal value As String)
      SetValue("Bank" & intBankNr & ".KontoNr", value)
    End Set
  End Property


#End Region

  ''' <summary>
  ''' Fills the next free bank slot. A fourth call writes bank 4, which SaveToDB never persists.
  ''' </summary>
  Public Sub AddBankverbindung(ByVal Bez As String, ByVal BLZ As String, ByVal KontoNr As String)

    m_intAnzahlBank = m_intAnzahlBank + 1
    Me.Bank_Bez(m_intAnzahlBank) = Bez
    Bank_BLZ(m_intAnzahlBank) = BLZ
    Bank_KontoNr(m_intAnzahlBank) = KontoNr

  End Sub

  ''' <summary>
  ''' Does nothing unless Dirty, and returns True in every path that completes. Dirty is not cleared
  ''' here.
  ''' </summary>
  Public Function SaveToDB() As Boolean
    If Dirty Then

      Dim DA As New tblAuftrag_AdrTableAdapters.Auftrag_AdrTableAdapter(SqlConnect.GetSqlCon())
      Dim DT As New tblAuftrag_Adr.Auftrag_AdrDataTable()
      ' The existing row is found by order number and DatenGruppe, narrowed to a byte; no row
      ' means insert, otherwise the first row is updated.
      DA.FillBy(DT, Projektauftrag.AuftragNr, 0, "", CByte(DatenGruppe))
      ' The insert passes the values untruncated, together with fixed defaults for the remaining
      ' columns.
      If DT.Rows.Count = 0 Then 'Neuanlegen
        DA.Insert(CByte(DatenGruppe), Projektauftrag.AuftragNr, Suchname, Anrede, Name1, Name2, Strasse, Land, PLZ, Ort _
                  , Telefon, Fax, Bemerkung, zuHaenden, Name3, Name4, LandBez, ILN, AnsprPartner, eMail, UStIdent, "", "", "", #12/31/1899# _
                  , "", 0, "", 0, 0, False, "", Handy, "")
      Else
        ' The update path cuts values to column lengths (e.g. Name1 to 40, Strasse to 30, PLZ to
        ' 6) and writes only the fields listed here.
        Dim rdrAdr As tblAuftrag_Adr.Auftrag_AdrRow = CType(DT.Rows(0), tblAuftrag_Adr.Auftrag_AdrRow)
        With rdrAdr
          .SuchName = Suchname
          .Anrede = Anrede
          .Name1 = Left(Name1, 40)
          .Name2 = Left(Name2, 40)
          .Name3 = Left(Name3, 40)
          .Name4 = Left(Name4, 40)
          .Straße = Left(Strasse, 30)
          .PLZ = Left(PLZ, 6)
          .Ort = Left(Ort, 30)
          .Telefon = Left(Telefon, 80)
          .Fax = Left(Fax, 80)
          .Handy = Left(Handy, 80)
          .ILN = ILN
          .AnsprPartner = AnsprPartner
          .eMail = eMail
          .UStIdent = UStIdent
          .zuHänden = zuHaenden
        End With
        DA.Update(rdrAdr)
      End If
      Dim Bank As Integer
      Dim FNr As Integer


      ' Only banks with a non-empty BLZ are written, as three consecutive field numbers FNr,
      ' FNr+1, FNr+2. Bank 1 uses 3 to 5, bank 2 uses 6 to 8 and bank 3 uses 9 to 11.
      For Bank = 1 To 3
        If Bank_BLZ(Bank) <> "" Then
          FNr = 3 + (Bank - 1) * 3

          clsGAEBTools.GAEBWert_Speichern(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, CInt(DatenGruppe), FNr, Me.Bank_Bez(Bank))
          clsGAEBTools.GAEBWert_Speichern(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, CInt(DatenGruppe), FNr + 1, Bank_BLZ(Bank))
          clsGAEBTools.GAEBWert_Speichern(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, CInt(DatenGruppe), FNr + 2, Bank_KontoNr(Bank))
        End If
      Next
    End If
    Return True
  End Function


  ''' <summary>
  ''' Remainder using truncating integer division, e.g. Modulo(7, 3) = 7 - 2*3 = 1. A divisor of 0
  ''' returns Zahl unchanged instead of throwing.
  ''' </summary>
  Private Function Modulo(ByVal Zahl As Integer, ByVal Div As Integer) As Integer
    If Div = 0 Then
      Return Zahl
    Else
      Dim c As Integer
      c = Zahl \ Div
      Modulo = Zahl - c * Div
    End If
  End Function

  ''' <summary>
  ''' Loads the address row and then the bank values. If no address row exists, the properties keep
  ''' their current values, and the method still returns True.
  ''' </summary>
  Public Function ReadFromDB() As Boolean

    Dim Feldnr As Integer

    ' Unlike SaveToDB, this adapter is created without SqlConnect.GetSqlCon() and uses its own
    ' default connection.
    Dim adrAuftragAdr As New tblAuftrag_AdrTableAdapters.Auftrag_AdrTableAdapter
    Dim dtAuftragAdr As New tblAuftrag_Adr.Auftrag_AdrDataTable

    adrAuftragAdr.FillBy(dtAuftragAdr, Projektauftrag.AuftragNr, 0, "", CByte(DatenGruppe))
    If dtAuftragAdr.Rows.Count > 0 Then

      Dim drAdr As tblAuftrag_Adr.Auftrag_AdrRow = CType(dtAuftragAdr.Rows(0), tblAuftrag_Adr.Auftrag_AdrRow)

      With drAdr
        Suchname = .SuchName.ToString
        Anrede = .Anrede.ToString
        Name1 = .Name1.ToString()
        Name2 = .Name2.ToString()
        Name3 = .Name3.ToString
        Name4 = .Name4.ToString
        Strasse = .Straße.ToString
        PLZ = .PLZ.ToString
        Ort = .Ort.ToString
        Telefon = .Telefon.ToString
        Fax = .Fax.ToString
        ILN = .ILN.ToString
        AnsprPartner = .AnsprPartner.ToString
        eMail = .eMail.ToString()
        UStIdent = .UStIdent.ToString()
        zuHaenden = .zuHänden.ToString()

      End With

    End If


    Dim adGaebdaten As New tblAuftrag_GAEB_DatenTableAdapters.Auftrag_GAEB_DatenTableAdapter
    Dim tblGaebdaten As New tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable
    ' Only GAEB values with field numbers 1000 to 1060 for this order and group are loaded as bank
    ' data.
    adGaebdaten.FillVonBisBy(tblGaebdaten, Projektauftrag.AuftragNr, CShort(DatenGruppe), 1000, 1060)

    Dim Rdr As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenRow

    For Each Rdr In tblGaebdaten.Rows
      Feldnr = Rdr.FeldNr
      If Feldnr >= 1000 And Feldnr <= 1060 Then
        ' Offsets map in groups of three: BankNr mod 3 chooses name, BLZ or account, and BankNr \
        ' 3 + 1 chooses the bank. For example, field 1004 gives offset 4, BankFeldNr 2 (BLZ) and
        ' bank 2.
        Dim BankNr As Integer = Feldnr - 1000
        Dim BankFeldNr As Integer = Modulo(CInt(BankNr), 3) + 1
        'Name = 1, BLZ = 2, Konto = 3
        Select Case BankFeldNr
          Case 1
            Bank_Bez(BankNr \ 3 + 1) = Rdr.Wert.ToString
          Case 2
            Bank_BLZ(BankNr \ 3 + 1) = Rdr.Wert.ToString
          Case 3
            Bank_KontoNr(BankNr \ 3 + 1) = Rdr.Wert.ToString
        End Select
      End If
    Next
    Return True
  End Function

  Public Function GetKurzanzeigeString() As String
    Return Name1 & ", " & Strasse & ", " & PLZ & " " & Ort
  End Function
#Region "Daten holen/übergeben"


  ''' <summary>
  ''' A Collection cannot hold a key twice, so an existing entry is removed before the new pair is
  ''' added under the same key.
  ''' </summary>
  Private Sub SetValue(ByVal FeldName As String, ByVal Wert As String)
    If (m_objColDaten.Contains(FeldName)) Then
      m_objColDaten.Remove(FeldName)
    End If

    m_objColDaten.Add(New clsListElement(FeldName, Wert), FeldName, Nothing, Nothing)
    On Error GoTo 0
    ' Dirty is set on every assignment, even when the value is unchanged, which is what makes
    ' SaveToDB write.
    Dirty = True
    PropertyChanged(FeldName)
  End Sub


  ''' <summary>
  ''' Any missing key or failed lookup yields "" rather than an exception.
  ''' </summary>
  Private Function GetValue(ByVal FeldName As String) As String
    Try
      If m_objColDaten.Contains(FeldName) Then
        Return CStr(m_objColDaten.Item(FeldName).Value)
      Else
        Return ""
      End If
    Catch ex As Exception
      Return ""
    End Try
  End Function
#End Region
  ''' <summary>
  ''' Loads immediately. ReadFromDB calls the subclass's DatenGruppe from inside the base
  ''' constructor, which works here because each override returns only a constant.
  ''' </summary>
  Public Sub New(ByVal APJ As clsProjektauftrag)

    m_objColDaten = New Collection()
    Projektauftrag = APJ
    ReadFromDB()
  End Sub


  ''' <summary>
  ''' Leaves Projektauftrag as Nothing; it must be assigned before ReadFromDB or SaveToDB, both of
  ''' which read its AuftragNr.
  ''' </summary>
  Public Sub New()

    m_objColDaten = New Collection()
  End Sub

  Public Overrides Sub Delete()

  End Sub
End Class


''' <summary>
''' The three subclasses differ only in the DatenGruppe value, which keys their address row and GAEB
''' values.
''' </summary>
Public Class clsGAEBAdresseAG
  Inherits clsGAEBAdresse

  Public Overrides ReadOnly Property DatenGruppe() As clsGAEBTools.TypGAEBZusatzTextArten
    Get
      Return clsGAEBTools.TypGAEBZusatzTextArten.GAEB_D40Warnungen
    End Get
  End Property

  Public Sub New(ByVal APj As clsProjektauftrag)
    MyBase.New(APj)

  End Sub
End Class

Public Class clsGAEBAdresseAN
  Inherits clsGAEBAdresse

  Public Overrides ReadOnly Property DatenGruppe() As clsGAEBTools.TypGAEBZusatzTextArten
    Get
      Return clsGAEBTools.TypGAEBZusatzTextArten.MinGAEBFehler
    End Get
  End Property
  Public Sub New(ByVal APj As clsProjektauftrag)
    MyBase.New(APj)

  End Sub
End Class

Public Class clsGAEBAdresseAusfOrt
  Inherits clsGAEBAdresse
  Public Overrides ReadOnly Property DatenGruppe() As clsGAEBTools.TypGAEBZusatzTextArten
    Get
      Return clsGAEBTools.TypGAEBZusatzTextArten.GAEB_D50Fehler
    End Get
  End Property

  Public Sub New(ByVal APJ As clsProjektauftrag)
    MyBase.New(APJ)
  End Sub
End Class
