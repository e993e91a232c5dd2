' Loads the quick-access article list for one register through a typed table adapter and keeps the
' database in step with an observable collection of row wrappers. Get_Artikel fills Rows for
' KassenNr and then attaches ItemsCollectionChanged. After that, adding a single wrapper inserts
' and saves its row unless the article is already listed for that register, and removing one
' deletes it. HinzufügenzuListe and AusListeLöschen write through the adapter directly and leave
' Rows unchanged. KassenNr, HKZ, BestellNr and ArtikelIdent act as shared query parameters, and
' the handler overwrites them on every add.
Imports Quatero.Kasse.Daten.Artikel_Kasse_SchnellZugriffTableAdapters
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten.Artikel_Kasse_SchnellZugriff
Imports System.Data
Imports BelleTra.POS.clsEinstellungen

Public Class clsDaten_Artikel_SchnellZugriff

    Public Property KassenNr() As Integer
    Public Property HKZ() As String
    Public Property BestellNr() As String
    Public Property ArtikelIdent() As Integer

    ''' <summary>
    ''' Set by Get_Artikel before the handler is attached, so the add branch of
    ''' ItemsCollectionChanged can append to it.
    ''' </summary>
    Private dtSchnellZugriff As Artikel_Kasse_SchnellZugriffDataTable
    ''' <summary>
    ''' Public so a caller can supply an adapter; otherwise TableAdapterSetzen_SchnellZugriff
    ''' creates one on first use, and later calls reuse it.
    ''' </summary>
    Public objSchnellzugriffTableAdapter As Artikel_Kasse_SchnellZugriffTableAdapter


    Public Event CollectionChanged As System.Collections.Specialized.NotifyCollectionChangedEventHandler

    Private objColSchnellZugriff As New ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row)
    ''' <summary>
    ''' Guards AddHandler so repeated Get_Artikel calls register the handler only once; a second
    ''' registration would run every insert or delete twice.
    ''' </summary>
    Private Property SchnellZugriffHandlerGesetzt() As Boolean


    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Artikel_SchnellZugriff_Row)
        Get
            Return Me.objColSchnellZugriff
        End Get
    End Property

    Private Sub TableAdapterSetzen_SchnellZugriff()
        If objSchnellzugriffTableAdapter Is Nothing Then
            objSchnellzugriffTableAdapter = New Artikel_Kasse_SchnellZugriffTableAdapter
        End If
    End Sub

    ''' <summary>
    ''' Asks the adapter how many entries match KassenNr and ArtikelIdent; NZ turns a null scalar
    ''' into 0, so no result counts as absent. For example, a count of 1 returns True.
    ''' </summary>
    Private Function ArtikelInListeVorhanden() As Boolean

        TableAdapterSetzen_SchnellZugriff()
        Dim IstSoEin = False
        Dim intAnzahl = NZ(objSchnellzugriffTableAdapter.IstInListeVorhanden_ArtikelIdent(KassenNr, ArtikelIdent), 0)
        If intAnzahl > 0 Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Reacts only to single-item adds and removes. Clear raises a Reset with neither NewItems nor
    ''' OldItems, so reloading in Get_Artikel never deletes anything.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim objDatenArtikel_SchnellZugriff_Row As clsDaten_Artikel_SchnellZugriff_Row = TryCast(e.NewItems(0), clsDaten_Artikel_SchnellZugriff_Row)
            If objDatenArtikel_SchnellZugriff_Row IsNot Nothing Then
                ' Copied into this object's properties because ArtikelInListeVorhanden reads
                ' KassenNr and ArtikelIdent from them; afterwards they describe the last added
                ' item.
                KassenNr = objDatenArtikel_SchnellZugriff_Row.KassenNr
                HKZ = NZ(objDatenArtikel_SchnellZugriff_Row.HKZ, "")
                BestellNr = NZ(objDatenArtikel_SchnellZugriff_Row.BestellNr, "")
                ArtikelIdent = NZ(objDatenArtikel_SchnellZugriff_Row.ArtikelIdent, 0)
                ' This check is also what stops a later Get_Artikel, which re-adds loaded rows
                ' while the handler is attached, from inserting duplicates.
                If ArtikelInListeVorhanden() Then
                    Return
                End If
                dtSchnellZugriff.AddArtikel_Kasse_SchnellZugriffRow(objDatenArtikel_SchnellZugriff_Row.Row)
                objDatenArtikel_SchnellZugriff_Row.Speichern()
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            Dim objDatenArtikel_SchnellZugriff_Row As clsDaten_Artikel_SchnellZugriff_Row = TryCast(e.OldItems(0), clsDaten_Artikel_SchnellZugriff_Row)
            ' Rows already in the Deleted state are not passed to Löschen again.
            If objDatenArtikel_SchnellZugriff_Row IsNot Nothing AndAlso objDatenArtikel_SchnellZugriff_Row.Row IsNot Nothing AndAlso objDatenArtikel_SchnellZugriff_Row.Row.RowState <> DataRowState.Deleted Then
                objDatenArtikel_SchnellZugriff_Row.Löschen()
            End If
        End If

    End Sub

    Public Sub Get_Artikel()

        TableAdapterSetzen_SchnellZugriff()

        dtSchnellZugriff = Nothing
        dtSchnellZugriff = objSchnellzugriffTableAdapter.GetDataBy_KassenNr(KassenNr)
        ' Existing wrappers are discarded; new ones share this object's adapter.
        objColSchnellZugriff.Clear()
        For Each SchnellZugriffRow As Artikel_Kasse_SchnellZugriffRow In dtSchnellZugriff.Rows
            objColSchnellZugriff.Add(New clsDaten_Artikel_SchnellZugriff_Row(SchnellZugriffRow, objSchnellzugriffTableAdapter))
        Next

        If SchnellZugriffHandlerGesetzt = False Then
            AddHandler objColSchnellZugriff.CollectionChanged, AddressOf ItemsCollectionChanged
            SchnellZugriffHandlerGesetzt = True
        End If

    End Sub

    ''' <summary>
    ''' Deletes by KassenNr and ArtikelIdent through an adapter query; any exception is shown in a
    ''' message box and reported as False.
    ''' </summary>
    Public Function AusListeLöschen() As Boolean

        Try
            TableAdapterSetzen_SchnellZugriff()
            Dim blnCheck As Boolean = False

            objSchnellzugriffTableAdapter.AusListeEnfernen_ArtikelIdent(KassenNr, ArtikelIdent)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the whole table without a register filter; HinzufügenzuListe needs it to create a
    ''' typed row.
    ''' </summary>
    Public Sub SchnellZugriffDtSetzen()

        TableAdapterSetzen_SchnellZugriff()
        dtSchnellZugriff = Nothing
        dtSchnellZugriff = objSchnellzugriffTableAdapter.GetData()

    End Sub

    ''' <summary>
    ''' Unlike the collection handler, this does no duplicate check; the row is built from the
    ''' current properties, with null text mapped to an empty string.
    ''' </summary>
    Public Function HinzufügenzuListe() As Boolean

        Try
            SchnellZugriffDtSetzen()

            Dim SchnellzugriffRow As Artikel_Kasse_SchnellZugriffRow
            SchnellzugriffRow = dtSchnellZugriff.NewRow

            SchnellzugriffRow.KassenNr = KassenNr
            SchnellzugriffRow.Hkz = NZ(HKZ, "")
            SchnellzugriffRow.Bestellnr = NZ(BestellNr, "")
            SchnellzugriffRow.ArtikelIdent = NZ(ArtikelIdent, 0)
            SchnellzugriffRow.EndEdit()
            dtSchnellZugriff.AddArtikel_Kasse_SchnellZugriffRow(SchnellzugriffRow)
            ' Updating with just this row sends only its insert to the database.
            objSchnellzugriffTableAdapter.Update(SchnellzugriffRow)

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

End Class
