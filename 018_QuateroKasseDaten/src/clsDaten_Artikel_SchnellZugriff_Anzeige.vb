' Display-side list of quick-access articles for KassenNr, loaded into a collection of display
' wrappers that share one adapter. Adds and removals go through a new
' clsDaten_Artikel_SchnellZugriff configured with this object's four properties. After each one
' the list is reloaded from the database, so Rows reflects the stored state. Changes made directly
' to Rows are not written back, because ItemsCollectionChanged has an empty body. The constructor
' starts KassenNr at -1, so a real register number must be set before Get_Artikel.
Imports Quatero.Kasse.Daten.Artikel_Kasse_SchnellZugriffTableAdapters
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Kasse.Daten.Artikel_Kasse_SchnellZugriff

Public Class clsDaten_Artikel_SchnellZugriff_Anzeige
    Public Property KassenNr() As Integer
    Public Property HKZ() As String
    Public Property BestellNr() As String
    Public Property ArtikelIdent() As Integer

    Private dtSchnellZugriff As Artikel_Kasse_SchnellZugriffDataTable
    Public objSchnellZugriffTableAdapter As Artikel_Kasse_SchnellZugriffTableAdapter

    ''' <summary>
    ''' Filled only by colSetzen; the instance itself is never replaced, so bindings to Rows stay
    ''' valid across reloads.
    ''' </summary>
    Private objColSchnellZugriff As New ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige)

    Private Property SchnellZugriffHandlerGesetzt() As Boolean

    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row_Anzeige)
        Get
            Return Me.objColSchnellZugriff
        End Get
    End Property

    Private Sub TableAdapterSetzen_SchnellZugriff()
        If objSchnellZugriffTableAdapter Is Nothing Then
            objSchnellZugriffTableAdapter = New Artikel_Kasse_SchnellZugriffTableAdapter
        End If
    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

    End Sub

    ''' <summary>
    ''' Needs dtSchnellZugriff to be loaded first, which Get_Artikel does right before calling it.
    ''' </summary>
    Private Sub colSetzen()
        objColSchnellZugriff.Clear()
        For Each SchnellZugriffRow As Artikel_Kasse_SchnellZugriffRow In dtSchnellZugriff.Rows

            objColSchnellZugriff.Add(New clsDaten_Artikel_SchnellZugriff_Row_Anzeige(SchnellZugriffRow, objSchnellZugriffTableAdapter))
        Next

        ' Attaches the handler once, however often the list is reloaded.
        If SchnellZugriffHandlerGesetzt = False Then
            AddHandler objColSchnellZugriff.CollectionChanged, AddressOf ItemsCollectionChanged
            SchnellZugriffHandlerGesetzt = True
        End If
    End Sub

    Public Sub Get_Artikel()
        TableAdapterSetzen_SchnellZugriff()
        dtSchnellZugriff = Nothing
        dtSchnellZugriff = objSchnellZugriffTableAdapter.GetDataBy_KassenNr(KassenNr)
        colSetzen()
    End Sub

    Public Function AusListeLöschen() As Boolean
        Try

            If Not Rows Is Nothing Then

                ' The helper object is built fresh for each call, so it creates its own adapter
                ' rather than sharing this one.
                Dim objDatenArtikel_SchnellZugriff As New clsDaten_Artikel_SchnellZugriff
                objDatenArtikel_SchnellZugriff.KassenNr = KassenNr
                objDatenArtikel_SchnellZugriff.HKZ = HKZ
                objDatenArtikel_SchnellZugriff.BestellNr = BestellNr
                objDatenArtikel_SchnellZugriff.ArtikelIdent = ArtikelIdent
                ' The inner method shows its own errors and returns False; this method still
                ' reloads and returns True in that case.
                objDatenArtikel_SchnellZugriff.AusListeLöschen()
                ' Reloads from the database so the removed entry drops out of Rows.
                Get_Artikel()

            Else
                Return False
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    Public Function HinzufügenzuListe() As Boolean


        Try

            Dim objDatenArtikel_SchnellZugriff As New clsDaten_Artikel_SchnellZugriff
            objDatenArtikel_SchnellZugriff.KassenNr = KassenNr
            objDatenArtikel_SchnellZugriff.HKZ = HKZ
            objDatenArtikel_SchnellZugriff.BestellNr = BestellNr
            objDatenArtikel_SchnellZugriff.ArtikelIdent = ArtikelIdent
            ' The inner add does no duplicate check, so calling this twice for the same article
            ' stores two entries.
            objDatenArtikel_SchnellZugriff.HinzufügenzuListe()
            Get_Artikel()

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    Private Sub Init()

        ' -1 is the starting value until a caller sets the register.
        KassenNr = -1

    End Sub


    Public Sub New()
        Init()
    End Sub
End Class
