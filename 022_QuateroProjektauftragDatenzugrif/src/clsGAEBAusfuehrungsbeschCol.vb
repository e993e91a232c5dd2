' Loads the 41er header rows of one project order into an observable collection of header
' wrappers, and loads the matching 42er detail table next to it for the headers' block lists.
' After loading, each single add or remove on the collection is written into the data tables and
' saved at once through both table adapters. blnInit keeps the adds made while the constructor
' fills the list from being inserted and saved a second time. Option Compare Text makes the AUSNR
' string comparison used for numbering case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Public Class clsGAEBAusfuehrungsbeschCol
    Inherits ObservableCollection(Of clsGAEBAusfuehrungsbeschreibungKopf)

    ''' <summary>
    ''' Friend so that header wrappers can build their block lists from it and add rows to it; it is
    ''' filled only after all headers are added, so Bloecke must not be read before the constructor
    ''' ends.
    ''' </summary>
    Friend objDTGAEB_AusfBeschDetails As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erDataTable
    Private objDTGAEB_ListeAusfuehrungsbeschreibungen As tblAuftrag_GaebAusführung41er._Auftrag_Gaeb_Ausführung41erDataTable
    Private objProjektauftrag As clsProjektauftrag

    ''' <summary>
    ''' Updates the header table first and the detail table second; it does nothing if the header
    ''' table was never loaded.
    ''' </summary>
    Public Sub SaveChangesGAEBAusführungsbeschreibungen()
        If objDTGAEB_ListeAusfuehrungsbeschreibungen IsNot Nothing Then
            Dim AdAp As New tblAuftrag_GaebAusführung41erTableAdapters.Auftrag_Gaeb_Ausführung41erTableAdapter
            AdAp.Update(objDTGAEB_ListeAusfuehrungsbeschreibungen)
            AdAp = Nothing
            Dim AdAp2 As New tblAuftrag_GaebAusführung42erTableAdapters.Auftrag_Gaeb_Ausführung42erTableAdapter
            AdAp2.Update(objDTGAEB_AusfBeschDetails)
            AdAp2 = Nothing
        End If
    End Sub

    Public ReadOnly Property Projektauftrag() As clsProjektauftrag
        Get
            Projektauftrag = objProjektauftrag
        End Get
    End Property
    ''' <summary>
    ''' True while the constructor adds the loaded rows, so those adds skip the insert-and-save path
    ''' below.
    ''' </summary>
    Private blnInit As Boolean = True

    Private Sub clsGAEBAusfuehrungsbeschCol_CollectionChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs) Handles Me.CollectionChanged
        If blnInit Then Exit Sub
        ' Only an event with exactly one new item is handled as an insert; an add carrying several
        ' items matches neither branch and is ignored.
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim R41 As clsGAEBAusfuehrungsbeschreibungKopf = e.NewItems(0)
            ' Empty position fields are stored as a single space before the row is written.
            If R41.A41_OZ = "" Then R41.A41_OZ = " "
            If R41.A41_UB = "" Then R41.A41_UB = " "
            If R41.AuftragNr <> Projektauftrag.AuftragNr Then R41.AuftragNr = Projektauftrag.AuftragNr
            If R41.A41_AUSNR = "" Then

                ' Next number: the highest existing AUSNR, compared as text, is passed to
                ' IncString, with "0000" as the floor when the list holds no higher value; the new
                ' item is in sender too, but its empty AUSNR sorts below "0000".
                Dim s As String = "0000"
                For Each K41 As clsGAEBAusfuehrungsbeschreibungKopf In sender
                    If K41.A41_AUSNR > s Then s = K41.A41_AUSNR
                Next
                R41.A41_AUSNR = IncString(s)

            End If

            ' A wrapper built without a row gets a new table row; CopyFromTemp on itself then
            ' moves the values it buffered so far into that row, because its setters now write to
            ' the row.
            If R41.Row Is Nothing Then
                R41.Row = objDTGAEB_ListeAusfuehrungsbeschreibungen.NewRow
                R41.CopyFromTemp(R41)
                R41.AuftragNr = Projektauftrag.AuftragNr
            End If
            If R41.ParentCol Is Nothing Then R41.ParentCol = sender
            ' The row joins the header table and is saved immediately, so it gets stored in the
            ' database straight away.
            objDTGAEB_ListeAusfuehrungsbeschreibungen.Add_Auftrag_Gaeb_Ausführung41erRow(R41.Row)
            SaveChangesGAEBAusführungsbeschreibungen()
        ElseIf e.OldItems IsNot Nothing Then
            ' Only the first removed item is handled: its detail rows, loaded through Bloecke if
            ' needed, are marked deleted before the header row, and both tables are then saved.
            Dim K41 As clsGAEBAusfuehrungsbeschreibungKopf = e.OldItems(0)
            If K41.Row Is Nothing = False Then
                For Each D42 As clsGAEBAusfuehrungsbeschreibung In K41.Bloecke
                    D42.Row.Delete()
                Next
                K41.Row.Delete()
            End If
            SaveChangesGAEBAusführungsbeschreibungen()
        End If
    End Sub

    ''' <summary>
    ''' Wraps every loaded header row with this collection as parent, then loads the detail rows for
    ''' the same order number.
    ''' </summary>
    Public Sub New(ByVal APJ As clsProjektauftrag)
        objProjektauftrag = APJ
        Dim AdAp As New tblAuftrag_GaebAusführung41erTableAdapters.Auftrag_Gaeb_Ausführung41erTableAdapter
        objDTGAEB_ListeAusfuehrungsbeschreibungen = AdAp.GetDataByAuftragNr(Projektauftrag.AuftragNr)
        For Each R41 As tblAuftrag_GaebAusführung41er._Auftrag_Gaeb_Ausführung41erRow In objDTGAEB_ListeAusfuehrungsbeschreibungen.Rows
            Add(New clsGAEBAusfuehrungsbeschreibungKopf(R41, Me))
        Next

        AdAp = Nothing
        Dim AdAp2 As New tblAuftrag_GaebAusführung42erTableAdapters.Auftrag_Gaeb_Ausführung42erTableAdapter
        objDTGAEB_AusfBeschDetails = AdAp2.GetDataByAuftragNr(Projektauftrag.AuftragNr)

        AdAp2 = Nothing
        ' From here on, changes to the collection are written to the tables.
        blnInit = False

    End Sub
End Class
