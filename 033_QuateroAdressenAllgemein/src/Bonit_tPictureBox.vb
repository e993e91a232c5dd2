' Provides a 16×16 PictureBox that shows a traffic-light image for a creditworthiness level. Its
' constructor reads the Bonitätsgruppen table into a collection keyed by Stufe, but only if a SQL
' connection string is set or an Access application exists. Setting Bonität looks up the matching
' group, maps its Ampelfarbe to a green, yellow or red menu image, and falls back to no image.
Imports Quatero.Basis.Datentypen

Public Class BonitätsGruppeCollection : Inherits ObjectModel.KeyedCollection(Of String, BonitätsGruppe)
    Protected Overrides Function GetKeyForItem(ByVal item As BonitätsGruppe) As String
        ' The key is Stufe as text, matching the CStr lookup in GetAmpelZuGruppe; adding two
        ' groups with the same Stufe throws.
        Return item.Stufe
    End Function
End Class

Public Class BonitätPictureBox : Inherits PictureBox

    Public Sub New()
        Me.Width = 16
        Me.Height = 16
        BonitätsGruppenEinlesen()
    End Sub

    Private m_BonitätsGruppen As New BonitätsGruppeCollection
    Private Sub BonitätsGruppenEinlesen()
        ' Without connection info the collection stays empty, so every Bonität maps to Aus and no
        ' image.
        If Not UtilString.IsStringLeer(Basis.Datenbank.SqlConnect.ConnectionString) Or Not Basis.App.AccessApplication Is Nothing Then
            Dim BonitätsgruppenTable As DataTable = AdrConnect.SqlConnector.GetData("SELECT * FROM Bonitätsgruppen")

            If Not BonitätsgruppenTable Is Nothing AndAlso BonitätsgruppenTable.Rows.Count > 0 Then
                For Each CurRow As DataRow In BonitätsgruppenTable.Rows
                    If Not CurRow Is Nothing Then
                        Dim BonitätsGruppe As New BonitätsGruppe
                        BonitätsGruppe.Stufe = CInt(CurRow.Item("Stufe"))
                        BonitätsGruppe.Bezeichnung = UtilString.NZ(CurRow.Item("Bezeichnung"))
                        ' The stored number is cast straight to the enum, with a null value first
                        ' passed through UtilInt.NZ.
                        BonitätsGruppe.Ampelfarbe = CType(UtilInt.NZ(CurRow.Item("Ampelfarbe")), BonitätsAmpelStatus)
                        m_BonitätsGruppen.Add(BonitätsGruppe)
                    End If
                Next
            End If
        End If
    End Sub

    Private Function GetAmpelZuGruppe(ByVal Bonität As Integer) As BonitätsAmpelStatus
        Try
            ' An unknown level falls back to Aus; for example, Bonität 7 with no group of Stufe 7
            ' yields Aus and therefore no image.
            If m_BonitätsGruppen.Contains(CStr(Bonität)) Then
                Return m_BonitätsGruppen.Item(CStr(Bonität)).Ampelfarbe
            Else
                Return BonitätsAmpelStatus.Aus
            End If
        Catch ex As Exception
            Return BonitätsAmpelStatus.Aus
        End Try
    End Function

    Private Function GetBildZuAmpel(ByVal Ampel As BonitätsAmpelStatus) As System.Drawing.Image
        Select Case Ampel
            Case BonitätsAmpelStatus.Grün
                Return Basis.App.Bilder.GetMenueImage("KnopfGruen")
            Case BonitätsAmpelStatus.Gelb
                Return Basis.App.Bilder.GetMenueImage("KnopfGelb")
            Case BonitätsAmpelStatus.Rot
                Return Basis.App.Bilder.GetMenueImage("KnopfRot")
            ' Aus and any colour other than the three listed clear the image.
            Case Else
                Return Nothing
        End Select
    End Function

    Private m_Bonität As Integer
    Public Property Bonität() As Integer
        Get
            Return m_Bonität
        End Get
        Set(ByVal value As Integer)
            m_Bonität = value
            ' The image is recomputed on every assignment from the groups loaded at construction,
            ' so later table changes are not seen by this control.
            Me.Image = GetBildZuAmpel(GetAmpelZuGruppe(value))
        End Set
    End Property

End Class
