' Wraps order-position data rows in bindable objects that raise PropertyChanged from each setter:
' CU material lines of a position, heating-label data of a position, and CU lines of a
' sub-position. Each property reads and writes the bound typed DataRow, but falls back to private
' fields when no row is bound or when TempMode is True. An entity can therefore live detached and
' be bound later through Row or a constructor. CopyToTemp copies another entity's current values
' into this instance's private fields, and CopyFromTemp writes a source's private fields back
' through the public setters, which together give a snapshot-and-restore pair. Option Compare Text
' makes the string comparisons in this file ignore case, including the change checks in the
' setters.
Option Compare Text

Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports System.ComponentModel
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis

''' <summary>
''' Material line of an order position: ParentPos links it to its owning clsAuftragPosition, and Row
''' optionally binds it to a tblAuftrag_Positionen_CU row.
''' </summary>
Public Class clsAuftrag_Positionen_CUEntity
    Implements INotifyPropertyChanged
    Public Property ParentPos As clsAuftragPosition
    ''' <summary>
    ''' Nothing means the entity is detached, and every property then uses its private field.
    ''' </summary>
    Dim objRow As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow
    Public Property Row() As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow
        Get
            Return objRow
        End Get
        Set(value As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Binds a row like the Row setter but raises no PropertyChanged, so listeners are not told of
    ''' the swap; values held in the private fields are not copied into R.
    ''' </summary>
    Public Sub SetRow(R As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow)
        objRow = R
    End Sub

    ''' <summary>
    ''' Copies through the public getters and setters, so Src's row and TempMode decide where each
    ''' value is read from, and this instance's row and TempMode decide where it lands; TempMode and
    ''' Row themselves are not copied.
    ''' </summary>
    Public Sub CopyFrom(Src As clsAuftrag_Positionen_CUEntity)
        Me.MaterialArt = Src.MaterialArt
        Me.AuftragNr = Src.AuftragNr
        Me.AuftragStatus = Src.AuftragStatus
        Me.SonstKey = Src.SonstKey
        Me.LfdZaehler = Src.LfdZaehler
        Me.Gewicht = Src.Gewicht
        Me.Preisbasis = Src.Preisbasis
        Me.ParentPos = Src.ParentPos
    End Sub

    ''' <summary>
    ''' When True, every property except MaterialArt reads and writes the private fields below
    ''' instead of the bound row, which keeps edits away from the row; MaterialArt only checks
    ''' objRow.
    ''' </summary>
    Public Property TempMode As Boolean
    Dim intMaterialArt As Integer
    Dim strAuftragNr As String
    Dim intAuftragStatus As Integer
    Dim strSonstKey As String
    Dim intLfdZaehler As Integer
    Dim dblGewicht As Double
    Dim dblPreisbasis As Double


    ''' <summary>
    ''' Reads Src's private fields, not its properties, so it takes whatever those fields hold (for
    ''' example values saved by CopyToTemp) even when Src is bound to a row; the writes go through
    ''' this instance's setters and raise a notification for each field.
    ''' </summary>
    Public Sub CopyFromTemp(Src As clsAuftrag_Positionen_CUEntity)
        Me.MaterialArt = Src.intMaterialArt
        Me.AuftragNr = Src.strAuftragNr
        Me.AuftragStatus = Src.intAuftragStatus
        Me.SonstKey = Src.strSonstKey
        Me.LfdZaehler = Src.intLfdZaehler
        Me.Gewicht = Src.dblGewicht
        Me.Preisbasis = Src.dblPreisbasis
        Me.ParentPos = Src.ParentPos
    End Sub
    ''' <summary>
    ''' Fills this instance's private fields from Src's current values, with no notification and
    ''' without touching this instance's row; CopyToTemp(Me) on a bound entity with TempMode False
    ''' snapshots the row, and a later CopyFromTemp(Me) writes that snapshot back into the row.
    ''' </summary>
    Public Sub CopyToTemp(Src As clsAuftrag_Positionen_CUEntity)
        intMaterialArt = Src.MaterialArt
        strAuftragNr = Src.AuftragNr
        intAuftragStatus = Src.AuftragStatus
        strSonstKey = Src.SonstKey
        intLfdZaehler = Src.LfdZaehler
        dblGewicht = Src.Gewicht
        dblPreisbasis = Src.Preisbasis
        Me.ParentPos = Src.ParentPos
    End Sub
    ''' <summary>
    ''' Declared Private under another name so that PropertyChanged stays free for the public Sub
    ''' that raises it; binding clients still subscribe through the INotifyPropertyChanged
    ''' interface.
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    Public Property MaterialArt As Integer
        Get
            If objRow Is Nothing Then Return intMaterialArt
            Return objRow.MaterialArt
        End Get
        Set(value As Integer)
            ' Only objRow is checked here, so in TempMode a bound entity still writes MaterialArt
            ' straight into the row.
            If objRow Is Nothing Then intMaterialArt = value Else objRow.MaterialArt = value
            PropertyChanged("MaterialArt")
        End Set
    End Property
    Public Property AuftragNr As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strAuftragNr
            Return objRow.AuftragNr
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then strAuftragNr = value Else objRow.AuftragNr = value
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public Property AuftragStatus As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intAuftragStatus
            Return objRow.AuftragStatus
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then intAuftragStatus = value Else objRow.AuftragStatus = value
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Public Property SonstKey As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strSonstKey
            Return objRow.SonstKey
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then strSonstKey = value Else objRow.SonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public Property LfdZaehler As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intLfdZaehler
            Return objRow.LfdZaehler
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then intLfdZaehler = value Else objRow.LfdZaehler = value
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Public Property Gewicht As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblGewicht
            Return objRow.Gewicht
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then dblGewicht = value Else objRow.Gewicht = value
            PropertyChanged("Gewicht")
            ' GewichtPro100 is derived from Gewicht, so views showing it are told to refresh as
            ' well.
            PropertyChanged("GewichtPro100")
        End Set
    End Property
    ''' <summary>
    ''' Gewicht scaled by 100: a Gewicht of 0.25 reads as 25, and assigning 40 stores 0.4 through
    ''' the Gewicht setter, so GewichtPro100 is announced twice.
    ''' </summary>
    Public Property GewichtPro100 As Double
        Get
            Return Gewicht * 100.0
        End Get
        Set(value As Double)
            Gewicht = value / 100.0
            PropertyChanged("GewichtPro100")
        End Set
    End Property
    Public Property Preisbasis As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblPreisbasis
            Return objRow.Preisbasis
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then dblPreisbasis = value Else objRow.Preisbasis = value
            PropertyChanged("Preisbasis")
        End Set
    End Property

    Public Sub New(AParentPos As clsAuftragPosition)
        ParentPos = AParentPos
    End Sub

    ''' <summary>
    ''' No row is bound yet, so these setters store into the private fields; CInt turns the enum
    ''' member into its underlying integer for MaterialArt.
    ''' </summary>
    Public Sub New(AParentPos As clsAuftragPosition, AMaterial As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien, APreisbasis As Double, AGewicht As Double)
        ParentPos = AParentPos
        Me.MaterialArt = CInt(AMaterial)
        Preisbasis = APreisbasis
        Gewicht = AGewicht
    End Sub

    ''' <summary>
    ''' Assigns the field directly, so all values come from R and no notification is raised.
    ''' </summary>
    Public Sub New(AParentPos As clsAuftragPosition, R As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow)
        ParentPos = AParentPos
        objRow = R
    End Sub
    ''' <summary>
    ''' Leaves ParentPos and Row Nothing, so the entity stays detached until a row is bound.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
''' <summary>
''' Heating-label data of an order position: adds the order keys AuftragNr, AuftragStatus, SonstKey
''' and LfdZaehler to the base class data and ties every change notification to ParentPos.
''' </summary>
Public Class clsAuftrag_Positionen_HLEntity
    Inherits clsHeatinglabel_Positionsdaten
    Implements INotifyPropertyChanged

    Dim objParentPos As clsAuftragPosition

    ''' <summary>
    ''' Looks up the entry of a new HeatingLabel_Produkttypen collection whose ID equals Produkttyp;
    ''' First throws when nothing matches, and that, like any other exception here, yields False.
    ''' </summary>
    Public ReadOnly Property FreieMengeMoeglich As Boolean
        Get
            Dim t As New HeatingLabel_Produkttypen
            Dim q = t.Where(Function(h) h.ID = Produkttyp)
            Try
                Return q.First.FreieMengeMöglich
            Catch ex As Exception
                Return False
            End Try

        End Get
    End Property
    ''' <summary>
    ''' Exposes the inherited objRow typed as a heating-label row; assigning it here raises no
    ''' notification.
    ''' </summary>
    Public Shadows Property Row() As tblAuftrag_Positionen_HL.Auftrag_Positionen_HLRow
        Get
            Return objRow
        End Get
        Set(value As tblAuftrag_Positionen_HL.Auftrag_Positionen_HLRow)
            objRow = value
        End Set
    End Property
    Public Property ParentPos() As clsAuftragPosition
        Get
            Return objParentPos
        End Get
        Set(value As clsAuftragPosition)
            ' The parent is stored first because each setter below calls PropertyChanged, which
            ' marks ParentPos dirty; the keys go into the row or the private fields depending on
            ' objRow and TempMode, and assigning Nothing copies nothing.
            objParentPos = value
            If objParentPos Is Nothing = False Then
                AuftragNr = objParentPos.AuftragNr
                AuftragStatus = CInt(objParentPos.AuftragStatusFürUnterpos)
                SonstKey = objParentPos.SonstKey
                LfdZaehler = objParentPos.LfdZaehler
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each connector pairs a property name with the default used for it; Art is not read.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of basis.Datentypen.clsXMLObjectPropertyConnector)
        Dim l As New System.Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)

        l.Add(New clsXMLObjectPropertyConnector(Me, "GTIN", ""))
        l.Add(New clsXMLObjectPropertyConnector(Me, "HeizungslabelRelevant", False))
        l.Add(New clsXMLObjectPropertyConnector(Me, "LieferantenID", ""))
        l.Add(New clsXMLObjectPropertyConnector(Me, "Produktnummer", ""))
        l.Add(New clsXMLObjectPropertyConnector(Me, "Produkttyp", 0))

        Return l
    End Function
    Public Overrides Sub CopyTo(Ziel As System.Xml.XmlNode)
        ' Returns without writing when DatenGewählt() is False; otherwise the definition list is
        ' passed to DoExport under the name Heatinglabel.
        If DatenGewählt() = False Then Exit Sub
        clsXMLObjectPropertyConnector.DoExport(Ziel, "Heatinglabel", XMLExportDefinition)
    End Sub
    Public Overrides Sub CopyFrom(Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyFrom(Src)
        ' DirectCast throws InvalidCastException if Src is only a clsHeatinglabel_Positionsdaten
        ' and not this class.
        With DirectCast(Src, clsAuftrag_Positionen_HLEntity)
            Me.AuftragNr = .AuftragNr
            Me.AuftragStatus = .AuftragStatus
            Me.SonstKey = .SonstKey
            Me.LfdZaehler = .LfdZaehler
        End With
    End Sub
    Public Overrides Sub CopyFromTemp(Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyFromTemp(Src)
        ' Reads Src's private key fields, matching what CopyToTemp stored there.
        With DirectCast(Src, clsAuftrag_Positionen_HLEntity)
            Me.AuftragNr = .strAuftragNr
            Me.AuftragStatus = .intAuftragStatus
            Me.SonstKey = .strSonstKey
            Me.LfdZaehler = .intLfdZaehler
        End With
    End Sub
    Public Overrides Sub CopyToTemp(Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyToTemp(Src)
        ' Snapshots Src's current keys into this instance's fields without notification or row
        ' writes.
        With DirectCast(Src, clsAuftrag_Positionen_HLEntity)
            strAuftragNr = .AuftragNr
            intAuftragStatus = .AuftragStatus
            strSonstKey = .SonstKey
            intLfdZaehler = .LfdZaehler
        End With
    End Sub
    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Every change marks ParentPos dirty, so ParentPos must be set before any property is
    ''' assigned; a change to HeizungslabelRelevant is also forwarded to the parent as
    ''' InfoIsHeatinglabelRelevant, and under Option Compare Text that name check ignores case.
    ''' </summary>
    Public Overrides Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
        ParentPos.Dirty = True
        If Name = "HeizungslabelRelevant" Then
            ParentPos.PropertyChanged("InfoIsHeatinglabelRelevant", False)
        End If
    End Sub

    ''' <summary>
    ''' Storage used while detached or in TempMode, and the snapshot area for CopyToTemp and
    ''' CopyFromTemp.
    ''' </summary>
    Dim strAuftragNr As String
    Dim intAuftragStatus As Integer
    Dim strSonstKey As String
    Dim intLfdZaehler As Integer

    Public Overloads Property AuftragNr As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strAuftragNr
            ' Columns are read by name through late binding and converted to the property type on
            ' return.
            Return objRow("AuftragNr")
        End Get
        Set(value As String)
            ' The row is written only when the value differs; under Option Compare Text changing
            ' AB12 to ab12 counts as equal and leaves the row as it is, yet PropertyChanged is
            ' still raised and ParentPos still marked dirty.
            If objRow Is Nothing OrElse TempMode Then strAuftragNr = value Else If objRow("AuftragNr") <> value Then objRow("AuftragNr") = value
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public Overloads Property AuftragStatus As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intAuftragStatus
            Return objRow("AuftragStatus")
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then intAuftragStatus = value Else If objRow("AuftragStatus") <> value Then objRow("AuftragStatus") = value
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Public Overloads Property SonstKey As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strSonstKey
            Return objRow("SonstKey")
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then strSonstKey = value Else If objRow("SonstKey") <> value Then objRow("SonstKey") = value
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public Overloads Property LfdZaehler As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intLfdZaehler
            Return objRow("LfdZaehler")
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then intLfdZaehler = value Else If objRow("LfdZaehler") <> value Then objRow("LfdZaehler") = value
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    ''' <summary>
    ''' objRow is set before ParentPos so the keys the ParentPos setter copies from the parent go
    ''' into R; with R Nothing they land in the private fields.
    ''' </summary>
    Public Sub New(AParentPos As clsAuftragPosition, R As tblAuftrag_Positionen_HL.Auftrag_Positionen_HLRow)
        objRow = R
        ParentPos = AParentPos
    End Sub
    Public Sub New(AParentPos As clsAuftragPosition)
        Me.New(AParentPos, Nothing)
    End Sub
End Class
''' <summary>
''' CU material line of a sub-position, with LfdNummer as an extra key; unlike the heating-label
''' class, its notifications do not touch the parent.
''' </summary>
Public Class clsAuftrag_Positionen_UPos_CUEntity

    Implements INotifyPropertyChanged

    Dim objRow As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow
    Dim objParentPos As clsUnterposition
    Public Property ParentPos() As clsUnterposition
        Get
            Return objParentPos
        End Get
        Set(value As clsUnterposition)
            objParentPos = value
            If objParentPos Is Nothing = False Then
                ' AuftragNr and LfdZaehler are read through the clsBaseAuftragPosition type,
                ' AuftragStatus and LfdNummer through clsUnterposition; SonstKey is not taken from
                ' the parent here.
                AuftragNr = CType(objParentPos, clsBaseAuftragPosition).AuftragNr
                AuftragStatus = objParentPos.AuftragStatus
                LfdZaehler = CType(objParentPos, clsBaseAuftragPosition).LfdZaehler
                LfdNummer = CInt(objParentPos.LfdNummer)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike SetRow in the position-level class, binding here always announces Row; values already
    ''' in the private fields are not copied into the new row.
    ''' </summary>
    Public Property Row() As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow
        Get
            Return objRow
        End Get
        Set(value As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    Public Property TempMode As Boolean
    Dim intMaterialArt As Integer
    Dim strAuftragNr As String
    Dim intAuftragStatus As Integer
    Dim strSonstKey As String
    Dim intLfdZaehler As Integer
    Dim intLfdNummer As Integer
    Dim dblGewicht As Double
    Dim dblPreisbasis As Double
    ''' <summary>
    ''' Unlike the position-level CU class, neither temp copy carries ParentPos over.
    ''' </summary>
    Public Sub CopyFromTemp(Src As clsAuftrag_Positionen_UPos_CUEntity)
        Me.MaterialArt = Src.intMaterialArt
        Me.AuftragNr = Src.strAuftragNr
        Me.AuftragStatus = Src.intAuftragStatus
        Me.SonstKey = Src.strSonstKey
        Me.LfdZaehler = Src.intLfdZaehler
        Me.LfdNummer = Src.intLfdNummer
        Me.Gewicht = Src.dblGewicht
        Me.Preisbasis = Src.dblPreisbasis
    End Sub
    Public Sub CopyToTemp(Src As clsAuftrag_Positionen_UPos_CUEntity)
        intMaterialArt = Src.MaterialArt
        strAuftragNr = Src.AuftragNr
        intAuftragStatus = Src.AuftragStatus
        strSonstKey = Src.SonstKey
        intLfdZaehler = Src.LfdZaehler
        intLfdNummer = Src.LfdNummer
        dblGewicht = Src.Gewicht
        dblPreisbasis = Src.Preisbasis
    End Sub
    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    Public Property MaterialArt As Integer
        Get
            ' Only objRow is checked, so MaterialArt reaches a bound row even in TempMode.
            If objRow Is Nothing Then Return intMaterialArt
            Return objRow.MaterialArt
        End Get
        Set(value As Integer)
            If objRow Is Nothing Then intMaterialArt = value Else objRow.MaterialArt = value
            PropertyChanged("MaterialArt")
        End Set
    End Property
    Public Property AuftragNr As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strAuftragNr
            Return objRow.AuftragNr
        End Get
        Set(value As String)
            ' The row is left untouched when the new value equals the current one, compared
            ' without regard to case.
            If objRow Is Nothing OrElse TempMode Then strAuftragNr = value Else If objRow.AuftragNr <> value Then objRow.AuftragNr = value
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public Property AuftragStatus As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intAuftragStatus
            Return objRow.AuftragStatus
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then intAuftragStatus = value Else If objRow.AuftragStatus <> value Then objRow.AuftragStatus = value
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Public Property SonstKey As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strSonstKey
            Return objRow.SonstKey
        End Get
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then strSonstKey = value Else If objRow.SonstKey <> value Then objRow.SonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public Property LfdZaehler As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intLfdZaehler
            Return objRow.LfdZaehler
        End Get
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then intLfdZaehler = value Else If objRow.LfdZaehler <> value Then objRow.LfdZaehler = value
            PropertyChanged("LfdZaehler")
        End Set
    End Property
    Public Property LfdNummer As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intLfdNummer
            Return objRow.LfdNummer
        End Get
        Set(value As Integer)
            ' The value is narrowed with CShort before reaching the row, which throws
            ' OverflowException outside -32768 to 32767, for example for 40000; the private field
            ' accepts any Integer.
            If objRow Is Nothing OrElse TempMode Then intLfdNummer = value Else If objRow.LfdNummer <> value Then objRow.LfdNummer = CShort(value)
            PropertyChanged("LfdNummer")
        End Set
    End Property

    ''' <summary>
    ''' No scaled companion property exists here, so only Gewicht is announced.
    ''' </summary>
    Public Property Gewicht As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblGewicht
            Return objRow.Gewicht
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then dblGewicht = value Else objRow.Gewicht = value
            PropertyChanged("Gewicht")
        End Set
    End Property
    Public Property Preisbasis As Double
        Get
            If objRow Is Nothing OrElse TempMode Then Return dblPreisbasis
            Return objRow.Preisbasis
        End Get
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then dblPreisbasis = value Else objRow.Preisbasis = value
            PropertyChanged("Preisbasis")
        End Set
    End Property

    Public Sub New(AParentPos As clsUnterposition)
        Me.New(AParentPos, Nothing)
    End Sub

    ''' <summary>
    ''' objRow is set before ParentPos so the parent's keys are written into R when a row is given,
    ''' and into the private fields when R is Nothing.
    ''' </summary>
    Public Sub New(AParentPos As clsUnterposition, R As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow)
        objRow = R
        ParentPos = AParentPos
    End Sub
End Class
