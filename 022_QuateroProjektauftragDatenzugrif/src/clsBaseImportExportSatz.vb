' Abstract base for one import/export record that is also a project position: subclasses supply
' TryParse to read a text line, Write to output to m_fs, KZ, and UpdateAuftragPosition to push
' values into the linked AuftragPosition. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen

Public MustInherit Class clsBaseImportExportSatz
    Inherits ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition
    Public MustOverride Sub UpdateAuftragPosition()


    Public MustOverride ReadOnly Property KZ As String
    Public MustOverride Sub Write(m_fs As Integer)
    Public MustOverride Function TryParse(S As String) As Boolean

    Public Overrides Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)

    End Sub

    Public Overridable Property AuftragPosition As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition

    Private blnIsSelected As Boolean
    Public Property IsSelected() As Boolean
        Get
            Return blnIsSelected
        End Get
        Set(ByVal value As Boolean)
            blnIsSelected = value
            ' Raises the notification after storing the value, so listeners read the new state.
            PropertyChanged("IsSelected")
        End Set
    End Property
    Public Overrides Property IsPaketAnfang As Boolean
    Public Overrides Property IsPaketEnde As Boolean

    Public Sub New(ParentCol As clsBasePositionCollection, LfdNummer As Integer, S As String)
        ' Set before parsing, so a subclass's TryParse may still override it.
        IsPaketPos = False

        If S <> "" Then
            ' The overridden TryParse runs during base construction, before the subclass's field
            ' initializers and constructor body, and before LfdNummer and ParentPositionCollection
            ' are assigned; its Boolean result is not checked.
            TryParse(S)
        End If
        Me.LfdNummer = Basis.evrovanProjektauftrag.FormatLfdNummer(LfdNummer)
        Me.ParentPositionCollection = ParentCol
    End Sub
    Public Overrides Property IsPaketPos As Boolean

    Public Overrides Property Zeilentyp As Basis.evrovanProjektauftrag.AuftragPositionsarten

End Class
