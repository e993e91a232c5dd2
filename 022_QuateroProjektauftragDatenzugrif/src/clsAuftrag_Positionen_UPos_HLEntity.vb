' Wraps one heating-label row that belongs to a sub-position. Its key fields live in the bound
' table row, or in private backing fields when no row is attached or TempMode is on. Assigning
' ParentPos copies the parent's order number, status, key and counter into this label. Every
' setter calls the overridden PropertyChanged, which raises the interface event and marks the
' grandparent position dirty. The three Copy methods move key fields between instances, choosing
' between live values and the temporary backing fields.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datenbank.clsBaseDB
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_UPos_HL

''' <summary>
''' 13.04.2011
''' </summary>
Public Class clsAuftrag_Positionen_UPos_HLEntity
    Inherits clsHeatinglabel_Positionsdaten
    Implements System.ComponentModel.INotifyPropertyChanged

    Private objParentPos As clsUnterposition

    ''' <summary>
    ''' Übergeordnete Unterposition
    ''' </summary>
    Public Property ParentPos() As clsUnterposition
        Get
            Return objParentPos
        End Get
        Set(ByVal value As clsUnterposition)
            objParentPos = value
            ' Each assignment goes through the property setters, so with a row attached the
            ' parent's keys are written into the row and PropertyChanged fires four times. A
            ' Nothing parent leaves the keys unchanged.
            If objParentPos IsNot Nothing Then
                AuftragNr = objParentPos.AuftragNr
                AuftragStatus = objParentPos.AuftragStatus
                SonstKey = objParentPos.SonstKey
                LfdZaehler = objParentPos.LfdZaehler
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base Row with the typed heating-label row but returns the inherited objRow, so
    ''' both views share one row.
    ''' </summary>
    Public Shadows Property Row() As tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLRow
        Get
            Return objRow
        End Get
        Set(ByVal value As tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLRow)
            objRow = value
        End Set
    End Property

    ''' <summary>
    ''' The cast raises InvalidCastException for any other subclass, after the base copy has already
    ''' run. Src's temporary backing fields are written through this object's setters, into its row
    ''' or its fields depending on its own mode.
    ''' </summary>
    Public Overrides Sub CopyFromTemp(ByVal Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyFromTemp(Src)
        With CType(Src, clsAuftrag_Positionen_UPos_HLEntity)
            AuftragNr = .strAuftragNr
            AuftragStatus = .intAuftragStatus
            SonstKey = .strSonstKey
            LfdZaehler = .intLfdZaehler
            LfdNummer = .intLfdNummer
        End With
    End Sub

    ''' <summary>
    ''' Reads Src's current values and stores them directly in this object's backing fields,
    ''' bypassing the setters so no notification or dirty marking occurs.
    ''' </summary>
    Public Overrides Sub CopyToTemp(ByVal Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyToTemp(Src)
        With CType(Src, clsAuftrag_Positionen_UPos_HLEntity)
            strAuftragNr = .AuftragNr
            intAuftragStatus = .AuftragStatus
            strSonstKey = .SonstKey
            intLfdZaehler = .LfdZaehler
            intLfdNummer = .LfdNummer
        End With
    End Sub

    Public Overrides Sub CopyFrom(ByVal Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyFrom(Src)
        With CType(Src, clsAuftrag_Positionen_UPos_HLEntity)
            AuftragNr = .AuftragNr
            AuftragStatus = .AuftragStatus
            SonstKey = .SonstKey
            LfdZaehler = .LfdZaehler
            LfdNummer = .LfdNummer
        End With
    End Sub

    Public Overrides Sub PropertyChanged(ByVal Name As String)

        'Original-Sub in der Basis-Klasse setzt "Dirty" der ParentPos auf True.
        '(denn die UPos.Heizungslabel hat keine Verbindung zu dem Formular, in
        ' dem das Label später angezeigt wird, weil es im Feldpool des Anwenders
        ' verschwindet)
        'Da aber in diesem Fall das im Formular aktive Label geändert wird und das
        ' Formular keine Rückverbindung zur ParentPos hat, wird der Dirty-Status
        ' an die ParentPos des Formulars gegeben, die natürlich auch die ParentPos
        ' von diesem Label ist.

        '28.05.2012
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
        ' Requires ParentPos and its ParentPos to be set, and that object must be a
        ' clsBasePosition, since it is dereferenced and cast without a check.
        DirectCast(ParentPos.ParentPos, clsBasePosition).Dirty = True
        ' With Option Compare Text this test ignores case.
        If Name = "HeizungslabelRelevant" Then
            DirectCast(ParentPos.ParentPos, clsBasePosition).PropertyChanged("InfoIsHeatinglabelRelevant", False)
        End If

    End Sub

    Private strAuftragNr As String
    Public Property AuftragNr() As String
        Get
            ' The row column is the source only when a row is attached and TempMode is off;
            ' ToString turns a DBNull column into an empty string.
            If row Is Nothing OrElse TempMode Then
                Return strAuftragNr
            Else
                Return row("AuftragNr").ToString
            End If

        End Get
        Set(ByVal Value As String)
            If row Is Nothing OrElse TempMode Then
                strAuftragNr = Value
            ElseIf row("AuftragNr").ToString <> Value Then
                row("AuftragNr") = Value
            End If
            ' Fires even when the row was not changed, so every assignment marks the grandparent
            ' dirty.
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Private intAuftragStatus As Integer
    Public Property AuftragStatus() As Integer
        Get
            If row Is Nothing OrElse TempMode Then
                Return intAuftragStatus
            Else
                Return CInt(row("AuftragStatus"))
            End If
        End Get
        Set(ByVal Value As Integer)
            If row Is Nothing OrElse TempMode Then
                intAuftragStatus = Value
            ElseIf IsDBNull(row("AuftragStatus")) OrElse row("AuftragStatus") <> Value Then
                row("AuftragStatus") = Value
            End If
            PropertyChanged("AuftragStatus")
        End Set
    End Property

    Private strSonstKey As String
    Public Property SonstKey() As String
        Get
            If row Is Nothing OrElse TempMode Then
                Return strSonstKey
            Else
                Return row("SonstKey").ToString
            End If
        End Get
        Set(ByVal Value As String)
            If row Is Nothing OrElse TempMode Then
                strSonstKey = Value
            ElseIf row("SonstKey").ToString <> Value Then
                row("SonstKey") = Value
            End If
            PropertyChanged("SonstKey")
        End Set
    End Property

    Private intLfdZaehler As Integer
    Public Property LfdZaehler() As Integer
        Get
            If row Is Nothing OrElse TempMode Then
                Return intLfdZaehler
            Else
                Return CInt(row("LfdZaehler"))
            End If
        End Get
        Set(ByVal Value As Integer)
            If row Is Nothing OrElse TempMode Then
                intLfdZaehler = Value
            ElseIf IsDBNull(row("LfdZaehler")) OrElse row("LfdZaehler") <> Value Then
                row("LfdZaehler") = Value
            End If
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Private intLfdNummer As Integer
    Public Property LfdNummer() As Integer
        Get
            If row Is Nothing OrElse TempMode Then
                Return intLfdNummer
            Else
                Return CInt(row("LfdNummer"))
            End If
        End Get
        Set(ByVal Value As Integer)
            If row Is Nothing OrElse TempMode Then
                intLfdNummer = Value
            Else
                ' Unlike the other key setters, this writes the row without comparing the old
                ' value.
                row("LfdNummer") = Value
            End If
            PropertyChanged("LfdNummer")
        End Set
    End Property

    Public Sub New(ByVal AParentPos As clsUnterposition,
                   ByVal R As tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLRow)
        ' objRow is set before ParentPos so the keys copied by the ParentPos setter land in the
        ' given row rather than in the backing fields.
        objRow = R
        ParentPos = AParentPos
    End Sub

    Public Sub New(ByVal AParentPos As clsUnterposition)
        Me.New(AParentPos, Nothing)
    End Sub

    ''' <summary>
    ''' A private event implements INotifyPropertyChanged.PropertyChanged, so the overridden
    ''' PropertyChanged sub can keep that name; handlers subscribe through the interface.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
End Class
