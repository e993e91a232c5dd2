' Defines the abstract record type for one line of an import/export file. Each record is itself a
' project/regie position and can point to the order position it came from or maps to. The
' constructor turns a raw line into field values through the subclass's TryParse and then sets the
' running number and the owning collection. Subclasses supply the record code (KZ), the line
' parser, the writer, and the step that copies values back into AuftragPosition.
Option Compare Text

Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten
Imports Quatero.Basis

Public MustInherit Class clsBaseImportExportSatz
  Inherits clsBaseProjektRegiePosition

#Region " Properties "
  ''' <summary>
  ''' clsBaseFileImportExport.AddDatenzeile compares this value with Equals to skip positions that
  ''' are already present when MehrfachEinfuegenErlaubt is False.
  ''' </summary>
  Public Overridable Property AuftragPosition As clsBaseProjektRegiePosition
    Get
      Return objAuftragPosition
    End Get
    Set(ByVal value As clsBaseProjektRegiePosition)
      objAuftragPosition = value
      PropertyChanged("AuftragPosition")
    End Set
  End Property
  Dim objAuftragPosition As clsBaseProjektRegiePosition

  Public Property IsSelected As Boolean
    Get
      Return blnIsSelected
    End Get
    Set(ByVal value As Boolean)
      blnIsSelected = value
      PropertyChanged("IsSelected")
    End Set
  End Property
  Dim blnIsSelected As Boolean

  ''' <summary>Paketposition selektiert?
  ''' </summary>
  Public Overridable Property Selected1Direkt As Boolean
    Get
      Return Me.blnSelected1
    End Get
    Set(ByVal value As Boolean)
      ' Both names are raised so that bindings to Selected1 or to Selected1Direkt refresh after a
      ' direct set.
      blnSelected1 = value
      PropertyChanged("Selected1")
      PropertyChanged("Selected1Direkt")
    End Set
  End Property

#End Region

  Public Overrides Property IsPaketAnfang As Boolean

  Public Overrides Property IsPaketEnde As Boolean

  Public Sub New(ParentCol As clsBasePositionCollection, LfdNummer As Integer, S As String)

    ' IsPaketPos is set before parsing, so TryParse can still set it to True.
    Me.IsPaketPos = False
    If S <> "" Then
      ' An empty line skips parsing and leaves every field at its default. TryParse runs inside
      ' the base constructor, so field initializers and constructor code in the derived class have
      ' not run yet.
      Me.TryParse(S)
    End If

    Me.LfdNummer = FormatLfdNummer(LfdNummer)
    Me.ParentPositionCollection = ParentCol
  End Sub

  Public Overrides Sub ReadFromArtikel(
        objSource As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatz,
        Unterartikel As Microsoft.VisualBasic.Collection,
        Dateilinks As Microsoft.VisualBasic.Collection, Rohstoffe As Microsoft.VisualBasic.Collection,
        KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

  End Sub

#Region " implementation "

#Region " Protected "

#End Region

#End Region

  Public Overrides Property IsPaketPos As Boolean

  Public Overrides Property Zeilentyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten

  Public MustOverride ReadOnly Property KZ() As String

  Public MustOverride Sub Write(ByVal m_fs As System.IO.StreamWriter)

  Public MustOverride Function TryParse(ByVal S As String) As Boolean

  Public MustOverride Sub UpdateAuftragPosition()

End Class
