' Wraps typed data rows for execution descriptions: clsGAEBAusfuehrungsbeschreibung stands for one
' 42er detail row (a block), and clsGAEBAusfuehrungsbeschreibungKopf for one 41er header row.
' Every data property reads and writes the bound row, but uses private backing fields when there
' is no row or TempMode is set. This lets a wrapper be created and filled before it has a row,
' then given a row through Row and flushed into it with CopyFromTemp. A header builds its Bloecke
' list lazily from its parent collection's detail table by matching AUSNR. When blocks are added
' to or removed from that list, it numbers and stamps new blocks and inserts or deletes their
' rows. Every setter raises PropertyChanged.
Option Compare Text
Imports System.ComponentModel
Imports Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag
Imports System.Collections.ObjectModel

''' <summary>
''' One block of an execution description; it either wraps a detail row or holds buffered values
''' until it gets a row.
''' </summary>
Public Class clsGAEBAusfuehrungsbeschreibung
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Owning header; set by the row constructor, or by the header's list handler when a block
    ''' without a parent is added.
    ''' </summary>
    Public Property Parent As clsGAEBAusfuehrungsbeschreibungKopf

    Private objRow As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erRow
    ''' <summary>
    ''' Setting a new row does not carry over the buffered values; the caller must call CopyFromTemp
    ''' afterwards, as the header's add handler does.
    ''' </summary>
    Public Property Row() As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erRow
        Get
            Row = objRow
        End Get
        Set(ByVal value As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' When True, every property uses the backing field even though a row is bound, so edits stay
    ''' in memory and leave the row untouched.
    ''' </summary>
    Public Property TempMode As Boolean = False
    ''' <summary>
    ''' Reads Src's backing fields directly and writes them through this object's setters, so with a
    ''' row bound and TempMode False the buffered values land in the row. With TempMode True they go
    ''' back into buffers. The header calls it with the block itself right after giving it a new
    ''' row.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsGAEBAusfuehrungsbeschreibung)
        Me.Aus42_AuftragNr = Src.strAus42_AuftragNr
        Me.A42_OZ = Src.strA42_OZ
        Me.A42_UB = Src.strA42_UB
        Me.A42_AUSNR = Src.strA42_AUSNR
        Me.A42_BlockNr = Src.intA42_BlockNr
        Me.A42_Kurz1 = Src.strA42_Kurz1
        Me.A42_AnzahlLangZeilen = Src.intA42_AnzahlLangZeilen
        Me.A42_TA = Src.strA42_TA
        Me.A42_TB = Src.strA42_TB
        Me.A42_TEXTSYST = Src.strA42_TEXTSYST
        Me.A42_STLNR = Src.strA42_STLNR
        Me.Langtext = Src.strLangtext
    End Sub
    ''' <summary>
    ''' The reverse direction: reads Src's properties, from its row or its buffer depending on Src's
    ''' own state, straight into this object's backing fields, so no PropertyChanged is raised.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsGAEBAusfuehrungsbeschreibung)
        Me.strAus42_AuftragNr = Src.Aus42_AuftragNr
        Me.strA42_OZ = Src.A42_OZ
        Me.strA42_UB = Src.A42_UB
        Me.strA42_AUSNR = Src.A42_AUSNR
        Me.intA42_BlockNr = Src.A42_BlockNr
        Me.strA42_Kurz1 = Src.A42_Kurz1
        Me.intA42_AnzahlLangZeilen = Src.A42_AnzahlLangZeilen
        Me.strA42_TA = Src.A42_TA
        Me.strA42_TB = Src.A42_TB
        Me.strA42_TEXTSYST = Src.A42_TEXTSYST
        Me.strA42_STLNR = Src.A42_STLNR
        Me.strLangtext = Src.Langtext
    End Sub

    ''' <summary>
    ''' Copies property to property, so each side resolves row or buffer according to its own Row
    ''' and TempMode.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsGAEBAusfuehrungsbeschreibung)
        Me.Aus42_AuftragNr = Src.Aus42_AuftragNr
        Me.A42_OZ = Src.A42_OZ
        Me.A42_UB = Src.A42_UB
        Me.A42_AUSNR = Src.A42_AUSNR
        Me.A42_BlockNr = Src.A42_BlockNr
        Me.A42_Kurz1 = Src.A42_Kurz1
        Me.A42_AnzahlLangZeilen = Src.A42_AnzahlLangZeilen
        Me.A42_TA = Src.A42_TA
        Me.A42_TB = Src.A42_TB
        Me.A42_TEXTSYST = Src.A42_TEXTSYST
        Me.A42_STLNR = Src.A42_STLNR
        Me.Langtext = Src.Langtext
    End Sub

    ''' <summary>
    ''' Private event behind the interface; it has its own name because PropertyChanged is used by
    ''' the public method that raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public so that callers can send a change notice for any property name, for example after
    ''' changing the row directly.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Every property below follows the same pattern: with no row or with TempMode set it uses its
    ''' backing field, otherwise the row column of the same name, and it raises PropertyChanged
    ''' either way.
    ''' </summary>
    Private strAus42_AuftragNr As String
    Public Property Aus42_AuftragNr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Aus42_AuftragNr = strAus42_AuftragNr
            Else
                Aus42_AuftragNr = objRow.Aus42_AuftragNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strAus42_AuftragNr = value
            Else
                objRow.Aus42_AuftragNr = value
            End If
            PropertyChanged("Aus42_AuftragNr")
        End Set
    End Property

    Private strA42_OZ As String
    Public Property A42_OZ() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_OZ = strA42_OZ
            Else
                A42_OZ = objRow.A42_OZ
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_OZ = value
            Else
                objRow.A42_OZ = value
            End If
            PropertyChanged("A42_OZ")
        End Set
    End Property

    Private strA42_UB As String
    Public Property A42_UB() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_UB = strA42_UB
            Else
                A42_UB = objRow.A42_UB
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_UB = value
            Else
                objRow.A42_UB = value
            End If
            PropertyChanged("A42_UB")
        End Set
    End Property

    Private strA42_AUSNR As String
    Public Property A42_AUSNR() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_AUSNR = strA42_AUSNR
            Else
                A42_AUSNR = objRow.A42_AUSNR
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_AUSNR = value
            Else
                objRow.A42_AUSNR = value
            End If
            PropertyChanged("A42_AUSNR")
        End Set
    End Property

    ''' <summary>
    ''' Assigned by the header's add handler as the highest block number in the list plus one.
    ''' </summary>
    Private intA42_BlockNr As Integer
    Public Property A42_BlockNr() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_BlockNr = intA42_BlockNr
            Else
                A42_BlockNr = objRow.A42_BlockNr
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intA42_BlockNr = value
            Else
                objRow.A42_BlockNr = value
            End If
            PropertyChanged("A42_BlockNr")
        End Set
    End Property

    Private strA42_Kurz1 As String
    Public Property A42_Kurz1() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_Kurz1 = strA42_Kurz1
            Else
                A42_Kurz1 = objRow.A42_Kurz1
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_Kurz1 = value
            Else
                objRow.A42_Kurz1 = value
            End If
            PropertyChanged("A42_Kurz1")
        End Set
    End Property

    Private intA42_AnzahlLangZeilen As Integer
    Public Property A42_AnzahlLangZeilen() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_AnzahlLangZeilen = intA42_AnzahlLangZeilen
            Else
                A42_AnzahlLangZeilen = objRow.A42_AnzahlLangZeilen
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intA42_AnzahlLangZeilen = value
            Else
                objRow.A42_AnzahlLangZeilen = value
            End If
            PropertyChanged("A42_AnzahlLangZeilen")
        End Set
    End Property

    Private strA42_TA As String
    Public Property A42_TA() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_TA = strA42_TA
            Else
                A42_TA = objRow.A42_TA
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_TA = value
            Else
                objRow.A42_TA = value
            End If
            PropertyChanged("A42_TA")
        End Set
    End Property

    Private strA42_TB As String
    Public Property A42_TB() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_TB = strA42_TB
            Else
                A42_TB = objRow.A42_TB
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_TB = value
            Else
                objRow.A42_TB = value
            End If
            PropertyChanged("A42_TB")
        End Set
    End Property

    Private strA42_TEXTSYST As String
    Public Property A42_TEXTSYST() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_TEXTSYST = strA42_TEXTSYST
            Else
                A42_TEXTSYST = objRow.A42_TEXTSYST
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_TEXTSYST = value
            Else
                objRow.A42_TEXTSYST = value
            End If
            PropertyChanged("A42_TEXTSYST")
        End Set
    End Property

    Private strA42_STLNR As String
    Public Property A42_STLNR() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A42_STLNR = strA42_STLNR
            Else
                A42_STLNR = objRow.A42_STLNR
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA42_STLNR = value
            Else
                objRow.A42_STLNR = value
            End If
            PropertyChanged("A42_STLNR")
        End Set
    End Property

    ''' <summary>
    ''' Maps to the row column Langtext, which has no A42 prefix, unlike the other columns.
    ''' </summary>
    Private strLangtext As String
    Public Property Langtext() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Langtext = strLangtext
            Else
                Langtext = objRow.Langtext
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strLangtext = value
            Else
                objRow.Langtext = value
            End If
            PropertyChanged("Langtext")
        End Set
    End Property

    ''' <summary>
    ''' Creates a block without a row, so every value stays in the backing fields until a row is
    ''' assigned.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Wraps an existing row, whose values are then read and written live; the header passes itself
    ''' as parent.
    ''' </summary>
    Public Sub New(ByVal R As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erRow, ByVal AParent As clsGAEBAusfuehrungsbeschreibungKopf)
        objRow = R
        Parent = AParent
    End Sub
End Class

''' <summary>
''' Header of one execution description; its instances live in clsGAEBAusfuehrungsbeschCol and own
''' the block list taken from the 42er table.
''' </summary>
Public Class clsGAEBAusfuehrungsbeschreibungKopf
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Must be set before Bloecke is read or blocks are added, because both go through it to reach
    ''' the detail table and the order number.
    ''' </summary>
    Private objParentCol As clsGAEBAusfuehrungsbeschCol
    Public Property ParentCol() As clsGAEBAusfuehrungsbeschCol
        Get
            ParentCol = objParentCol
        End Get
        Set(ByVal value As clsGAEBAusfuehrungsbeschCol)
            objParentCol = value
            PropertyChanged("ParentCol")
        End Set
    End Property
    ''' <summary>
    ''' Same row-or-buffer switch as in the block class; the collection sets it for new headers and
    ''' then calls CopyFromTemp.
    ''' </summary>
    Private objRow As tblAuftrag_GaebAusführung41er._Auftrag_Gaeb_Ausführung41erRow
    Public Property Row() As tblAuftrag_GaebAusführung41er._Auftrag_Gaeb_Ausführung41erRow
        Get
            Row = objRow
        End Get
        Set(ByVal value As tblAuftrag_GaebAusführung41er._Auftrag_Gaeb_Ausführung41erRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    Public Property TempMode As Boolean = False

    ''' <summary>
    ''' Moves Src's buffered header values through this object's setters into the row, if one is
    ''' bound; the collection calls it on the header itself right after giving it a new row.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsGAEBAusfuehrungsbeschreibungKopf)
        Me.AuftragNr = Src.strAuftragNr
        Me.A41_OZ = Src.strA41_OZ
        Me.A41_UB = Src.strA41_UB
        Me.A41_AUSNR = Src.strA41_AUSNR
        Me.A41_AUSBEZ = Src.strA41_AUSBEZ
        Me.A41_Vor = Src.blnA41_Vor
    End Sub

    ''' <summary>
    ''' Copies Src's current property values straight into this object's buffers without raising
    ''' change notices.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsGAEBAusfuehrungsbeschreibungKopf)
        Me.strAuftragNr = Src.AuftragNr
        Me.strA41_OZ = Src.A41_OZ
        Me.strA41_UB = Src.A41_UB
        Me.strA41_AUSNR = Src.A41_AUSNR
        Me.strA41_AUSBEZ = Src.A41_AUSBEZ
        Me.blnA41_Vor = Src.A41_Vor
    End Sub

    ''' <summary>
    ''' Copies property to property, each side using its own row or buffer.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsGAEBAusfuehrungsbeschreibungKopf)
        Me.AuftragNr = Src.AuftragNr
        Me.A41_OZ = Src.A41_OZ
        Me.A41_UB = Src.A41_UB
        Me.A41_AUSNR = Src.A41_AUSNR
        Me.A41_AUSBEZ = Src.A41_AUSBEZ
        Me.A41_Vor = Src.A41_Vor
    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Maps to the row column Aus41_AuftragNr; a new header has it overwritten with the
    ''' collection's order number.
    ''' </summary>
    Private strAuftragNr As String
    Public Property AuftragNr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                AuftragNr = strAuftragNr
            Else
                AuftragNr = objRow.Aus41_AuftragNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strAuftragNr = value
            Else
                objRow.Aus41_AuftragNr = value
            End If
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Private strA41_OZ As String
    Public Property A41_OZ() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A41_OZ = strA41_OZ
            Else
                A41_OZ = objRow.A41_OZ
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA41_OZ = value
            Else
                objRow.A41_OZ = value

            End If
            PropertyChanged("A41_OZ")
        End Set
    End Property

    Private strA41_UB As String
    Public Property A41_UB() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A41_UB = strA41_UB
            Else
                A41_UB = objRow.A41_UB
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA41_UB = value
            Else
                objRow.A41_UB = value
            End If
            PropertyChanged("A41_UB")
        End Set
    End Property

    ''' <summary>
    ''' The key that ties detail rows to this header; Bloecke selects the blocks whose A42_AUSNR
    ''' equals it, and new blocks copy it.
    ''' </summary>
    Private strA41_AUSNR As String
    Public Property A41_AUSNR() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A41_AUSNR = strA41_AUSNR
            Else
                A41_AUSNR = objRow.A41_AUSNR
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA41_AUSNR = value
            Else
                objRow.A41_AUSNR = value
            End If
            PropertyChanged("A41_AUSNR")
        End Set
    End Property


    Private strA41_AUSBEZ As String
    Public Property A41_AUSBEZ() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                A41_AUSBEZ = strA41_AUSBEZ
            Else
                A41_AUSBEZ = objRow.A41_AUSBEZ
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strA41_AUSBEZ = value
            Else
                objRow.A41_AUSBEZ = value
            End If
            PropertyChanged("A41_AUSBEZ")
        End Set
    End Property

    Private blnA41_Vor As Boolean
    Public Property A41_Vor() As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then
                A41_Vor = blnA41_Vor
            Else
                A41_Vor = objRow.A41_Vor
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then
                blnA41_Vor = value
            Else
                objRow.A41_Vor = value
            End If
            PropertyChanged("A41_Vor")
        End Set
    End Property

    ''' <summary>
    ''' Built once on first read and cached; rows added to the detail table later by other means are
    ''' not picked up.
    ''' </summary>
    Private objBloecke As ObservableCollection(Of clsGAEBAusfuehrungsbeschreibung)
    Public ReadOnly Property Bloecke() As ObservableCollection(Of clsGAEBAusfuehrungsbeschreibung)
        Get
            ' Scans every detail row of the order and wraps those whose AUSNR matches this header,
            ' compared as text without regard to case.
            If objBloecke Is Nothing Then
                objBloecke = New ObservableCollection(Of clsGAEBAusfuehrungsbeschreibung)
                For Each R42 As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erRow In ParentCol.objDTGAEB_AusfBeschDetails.Rows
                    If R42.A42_AUSNR = Me.A41_AUSNR Then
                        objBloecke.Add(New clsGAEBAusfuehrungsbeschreibung(R42, Me))
                    End If
                Next
                ' The handler is attached only after filling, so wrapping the loaded rows does not
                ' insert them again.
                AddHandler objBloecke.CollectionChanged, AddressOf BloeckeCollectionChanged
            End If
            Return objBloecke
        End Get
    End Property

    ''' <summary>
    ''' For a single added block: copies OZ, UB and AUSNR from the header and the order number from
    ''' the collection, then numbers the block. Because sender already holds the new block, its
    ''' current number counts too. A fresh block (BlockNr 0) added to an empty list gets 0 + 1 = 1;
    ''' added next to blocks 1 and 2 it gets 2 + 1 = 3.
    ''' </summary>
    Private Sub BloeckeCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Dim D42 As clsGAEBAusfuehrungsbeschreibung
            D42 = e.NewItems(0)
            D42.A42_OZ = Me.A41_OZ
            D42.A42_UB = Me.A41_UB
            D42.Aus42_AuftragNr = ParentCol.Projektauftrag.AuftragNr
            D42.A42_AUSNR = Me.A41_AUSNR
            Dim BlocNr As Integer = -1
            For Each D As clsGAEBAusfuehrungsbeschreibung In sender
                If D.A42_BlockNr > BlocNr Then BlocNr = D.A42_BlockNr
            Next
            D42.A42_BlockNr = BlocNr + 1
            ' A block without a row gets a new detail row, and CopyFromTemp moves the values set
            ' above from its buffers into that row.
            If D42.Row Is Nothing Then
                D42.Row = ParentCol.objDTGAEB_AusfBeschDetails.NewRow()
                D42.CopyFromTemp(D42)
                D42.Aus42_AuftragNr = ParentCol.Projektauftrag.AuftragNr
            End If
            If D42.Parent Is Nothing Then
                D42.Parent = Me
            End If
            ' Adds the row to the detail table only; unlike header changes, it is written to the
            ' database only when the collection's save method runs.
            ParentCol.objDTGAEB_AusfBeschDetails.Add_Auftrag_Gaeb_Ausführung42erRow(D42.Row)
        ElseIf e.OldItems IsNot Nothing Then
            Dim D42 As clsGAEBAusfuehrungsbeschreibung
            D42 = e.OldItems(0)
            If D42.Row IsNot Nothing Then
                D42.Row.Delete()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a header without a row; values stay buffered until the collection assigns one.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Wraps a loaded header row and records the owning collection that Bloecke and the add handler
    ''' depend on.
    ''' </summary>
    Public Sub New(ByVal ARow As tblAuftrag_GaebAusführung41er._Auftrag_Gaeb_Ausführung41erRow, ByVal AParentCol As clsGAEBAusfuehrungsbeschCol)
        objRow = ARow
        objParentCol = AParentCol
    End Sub
End Class
