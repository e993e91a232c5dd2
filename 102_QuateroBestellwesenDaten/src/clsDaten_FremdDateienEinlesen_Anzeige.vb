' Backs a view of article rows read from external files of type UGS, UGL or GAEB94, and raises
' change notifications so bound controls refresh. FremdDatenLesen picks a reader by file type and
' gets back a Collection of ArtikelUGS_Verarbeiten records. It turns each record into a
' clsDaten_FremdDateien_Row_Definition and adds it to Rows. For GAEB94 it reads stored
' price-request details keyed by BestellVorgangNummer and PreisAnfangeNr, which GAEB94_Einlesen
' sets from a GAEB file and the order header. Setting AllesEinlesen overwrites OK on every current
' row, and a non-empty SelectedItemList raises a change for AktZeile, which reads the first
' selected item.
Imports System.ComponentModel
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class clsDaten_FremdDateien_Anzeige
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Selects the reading branch in FremdDatenLesen; any other value returns without touching
    ''' Rows.
    ''' </summary>
    Public Enum eFremdDateiTyp
        UGS = 1
        UGL = 2
        GAEB94 = 3

    End Enum

    ''' <summary>
    ''' Backing list for Rows; it is cleared and refilled each time FremdDatenLesen matches a known
    ''' file type.
    ''' </summary>
    Private objCol As New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_FremdDateien_Row_Definition)
    ''' <summary>
    ''' Raised only through PropertyChanged(Name), which is how bound views learn of changes.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged


    ''' <summary>
    ''' The name passed must match the public property exactly, or bindings on that property will
    ''' not refresh.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    Private m_AllesEinlesen As Boolean = True
    Public Property AllesEinlesen() As Boolean
        Get
            Return m_AllesEinlesen
        End Get
        Set(value As Boolean)
            m_AllesEinlesen = value
            PropertyChanged("AllesEinlesen")
            ' Runs after the notification and sets OK on the rows now in Rows only; rows added
            ' later take OK from their source record instead.
            OKSetzen()
        End Set
    End Property
    Private m_Beschriftung As String = ""
    Public Property Beschriftung() As String
        Get
            Return m_Beschriftung
        End Get
        Set(value As String)
            m_Beschriftung = value
            PropertyChanged("Beschriftung")
        End Set
    End Property
    Public ReadOnly Property Rows As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_FremdDateien_Row_Definition)
        Get
            Return objCol
        End Get
    End Property
    ''' <summary>
    ''' Returns the first element of SelectedItemList as a row, or Nothing when the list is Nothing,
    ''' empty or its first element is not a row.
    ''' </summary>
    Public Property AktZeile As clsDaten_FremdDateien_Row_Definition
        Get
            If SelectedItemList IsNot Nothing AndAlso SelectedItemList.count > 0 Then
                Dim x = TryCast(SelectedItemList(0), clsDaten_FremdDateien_Row_Definition)
                Return x

            End If
            Return Nothing

        End Get
        Set(value As clsDaten_FremdDateien_Row_Definition)
            ' Writes slot 0 of the current list, so SelectedItemList must already be set and hold
            ' at least one element.
            SelectedItemList(0) = value
        End Set
    End Property

    ''' <summary>
    ''' Typed Object and used late-bound (count, indexer), so the assigned list must expose these at
    ''' run time and the project needs Option Strict Off.
    ''' </summary>
    Private m_SelectedItemList As Object
    Public Property SelectedItemList() As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(value As Object)
            m_SelectedItemList = value
            ' AndAlso keeps count from being read on Nothing; an empty selection raises no
            ' AktZeile change.
            If value IsNot Nothing AndAlso value.count > 0 Then
                RowSelektieren()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both are set by GAEB94_Einlesen and serve as the query keys in Get_GAEB94AsArtikelCol.
    ''' </summary>
    Public Property BestellVorgangNummer As String
    Public Property PreisAnfangeNr As Integer = 0


    ''' <summary>
    ''' Returns False when the file's order number differs from the header's current row or when an
    ''' exception occurs, after showing a message. It returns True in every other case, including
    ''' when the confirmation read itself returns False.
    ''' </summary>
    Public Function GAEB94_Einlesen(Kopfdaten As clsDaten_BestellKopf, Datei As String) As Boolean
        Try

            Dim Gb As New GAEB

            Gb.objKopfDaten = Kopfdaten
            Gb.Pfad = ""
            Gb.Dateiname = Datei

            Dim gbu As New GAEB.Gaeb_Einlesen(Gb)
            If gbu.GAEB_AuftragsBestätigung_Einlesen() Then
                ' Both keys are stored before the order-number check, so they stay set even when
                ' the method then returns False.
                PreisAnfangeNr = gbu.AnfrageNr
                BestellVorgangNummer = Kopfdaten.AktZeile.Nummer
                If gbu.IN_VorgangNummer_Eingelesen <> Kopfdaten.AktZeile.Nummer Then
                    EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es wurde beim Einspielen der  GAEB Datei in eine ander Bestellung  gewählt - Verabeitung nicht möglich", "Anderer Vorgang", "OK")
                    Return False
                End If
            End If

            gbu = Nothing

            Return True
        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Builds one ArtikelUGS_Verarbeiten per stored detail row for the current keys; with no
    ''' matching rows it returns an empty Collection, not Nothing.
    ''' </summary>
    Private Function Get_GAEB94AsArtikelCol() As Collection
        Dim rc As Collection = New Collection

        Dim ads As Quatero.Bestellwesen.Daten.Bestell_GAEB_Preisanfrage_DetailsTableAdapters.Bestell_GAEB_Preisanfrage_DetailsTableAdapter = Nothing
        If ads Is Nothing Then
            ads = New Quatero.Bestellwesen.Daten.Bestell_GAEB_Preisanfrage_DetailsTableAdapters.Bestell_GAEB_Preisanfrage_DetailsTableAdapter
        End If

        Dim tb = ads.GetDataBy__NummerUndAnfrageNr(BestellVorgangNummer, PreisAnfangeNr)
        If tb IsNot Nothing AndAlso tb.Rows.Count > 0 Then

            For Each r As DataRow In tb.Rows
                Dim bp = New ArtikelUGS_Verarbeiten
                bp.BestellNr = r("BestellNr")
                Dim Langtext As String = UtilString.NZ(r("Kurztext"))
                ' CRLF is replaced before lone LF, so a CRLF pair becomes one space rather than
                ' two; the text is a single line before it is rewrapped.
                If InStr(Langtext, Chr(13) & Chr(10)) Then
                    Langtext = Langtext.Replace(Chr(13) & Chr(10), " ")
                End If
                If InStr(Langtext, Chr(10)) Then
                    Langtext = Langtext.Replace(Chr(10), " ")
                End If
                ' Rewraps at 40 characters with CRLF breaks; Text1 to Text3 are then each cut to
                ' at most 40 characters, and Text1 also loses leading spaces.
                Langtext = UtilString.FlattenString(Langtext, 40, Chr(13) & Chr(10), " ")
                bp.Text1 = UtilString.Left(UtilString.CutBeforeChar(Langtext, Chr(13) & Chr(10), "l").TrimStart(), 40)
                bp.Text2 = UtilString.Left(UtilString.CutBeforeChar(Langtext, Chr(13) & Chr(10), "l"), 40)
                bp.Text3 = UtilString.Left(UtilString.CutBeforeChar(Langtext, Chr(13) & Chr(10), "l"), 40)
                bp.EK = r("EP")
                bp.ListenVk = r("PrBrutto")
                bp.Menge = r("Menge")
                bp.MengenEinheit = r("Einheit")
                bp.Zeile = r("LfdNummer")
                bp.Langtext = r("LangText")
                rc.Add(bp)


            Next r
        End If

        Return rc


    End Function
    Public Sub FremdDatenLesen(DateiName As String, Typ As eFremdDateiTyp)

        Dim Waffe As EvrovanWarteFenster = Nothing

        ' The wait window is only created outside test mode; the Finally block closes it only if
        ' it exists.
        If VorgabenVerwalten.globalVorgaben().Bestellwesen_TestModus = False Then
            Waffe = New EvrovanWarteFenster
            Waffe.Start(EvrovanWarteFensterAnimationen.AugenDauerLeEr, "Datei wird gelesen ...")
        End If

        Try
            Beschriftung = "Verarbeite ... " + DateiName
            Dim UGSCol As Collection
            Dim Pc As Quatero.Artikel.Daten.UGS
            Dim Pg As QUATERO.GC_Dateien.UGL_InArtikelUGS_Einlesen
            ' Each known type clears Rows first, so a read replaces earlier rows. Exit Sub in the
            ' Else branch still runs Finally.
            Select Case Typ
                Case eFremdDateiTyp.UGS

                    Rows.Clear()
                    Pc = New Artikel.Daten.UGS
                    Pc.DateiName = DateiName
                    UGSCol = Pc.GetUGSCollection
                Case eFremdDateiTyp.UGL
                    Rows.Clear()
                    Pg = New QUATERO.GC_Dateien.UGL_InArtikelUGS_Einlesen
                    Pg.OhneFrage = True
                    Pg.DateiName = DateiName
                    UGSCol = Pg.GetUGL_Collection()


                Case eFremdDateiTyp.GAEB94
                    Rows.Clear()
                    UGSCol = Get_GAEB94AsArtikelCol()
                Case Else
                    UGSCol = Nothing
                    Exit Sub

            End Select

            ' A Nothing or empty collection leaves Rows empty, since it was already cleared.
            If UGSCol IsNot Nothing AndAlso UGSCol.Count > 0 Then
                ' The typed loop variable converts each item, so an item of another type throws.
                ' The handler below catches it, and the rows added so far stay in Rows.
                For Each h As Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten In UGSCol
                    Dim res As New clsDaten_FremdDateien_Row_Definition
                    res.BestellNummer = UtilString.NZ(h.BestellNr)
                    res.HKZ = UtilString.NZ(h.HKZ)
                    res.Text1 = UtilString.NZ(h.Text1)
                    res.Text2 = UtilString.NZ(h.Text2)
                    res.Text3 = UtilString.NZ(h.Text3)

                    ' Unlike the other fields, Menge is copied without an NZ conversion.
                    res.Stueck = h.Menge

                    res.VK1 = UtilDouble.NZ(h.ListenVk)

                    res.EK = UtilDouble.NZ(h.EK)
                    res.LfdNummer = UtilInt.NZ(h.Zeile)
                    res.MengenEinheit = UtilString.NZ(h.MengenEinheit)
                    res.LangText = UtilString.NZ(h.Langtext)
                    res.PosNrHW = UtilString.NZ(h.LaumPosNrHW)
                    ' GAEB rows are always preselected, while UGS and UGL rows take the record's
                    ' Uebernehmen flag.
                    If Typ = eFremdDateiTyp.GAEB94 Then
                        res.OK = True

                    Else
                        res.OK = h.Uebernehmen
                    End If

                    Rows.Add(res)
                Next h
            End If
        Catch ex As Exception
            ' Shows the full exception text; rows added before the failure remain.
            MsgBox(ex.ToString)
        Finally
            If Waffe IsNot Nothing Then
                Waffe.Close()
                Waffe = Nothing
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Writes each row's OK into ArtikelUGS.Uebernehmen (1 or 0) by row ID, one statement per row.
    ''' </summary>
    Private Sub OKInUGSSchreiben()
        For Each ro As clsDaten_FremdDateien_Row_Definition In Rows
            If ro.OK Then
                Vorgabewerte.SqlConnector.RunSql("Update ArtikelUGS SET Uebernehmen=1  WHERE ID=" & ro.ID)
            Else
                Vorgabewerte.SqlConnector.RunSql("Update ArtikelUGS SET Uebernehmen=0  WHERE ID=" & ro.ID)
            End If
        Next ro
    End Sub
    ''' <summary>
    ''' Applies the AllesEinlesen value to every row, so one toggle selects or deselects all loaded
    ''' rows.
    ''' </summary>
    Private Sub OKSetzen()
        For Each ro As clsDaten_FremdDateien_Row_Definition In Rows
            ro.OK = AllesEinlesen
        Next ro

    End Sub

    ''' <summary>
    ''' Only when there is a current row does it raise the AktZeile change, which makes bound views
    ''' read the first selected item again.
    ''' </summary>
    Public Sub RowSelektieren()
        If AktZeile IsNot Nothing Then
            For Each RO As clsDaten_FremdDateien_Row_Definition In Rows
                If RO.ID = AktZeile.ID Then
                Else
                End If
            Next RO
            PropertyChanged("AktZeile")
        End If

    End Sub
End Class
Public Class UGL_Einlesen


End Class
