''' <summary>
''' Wraps one Kleinteil_Positionen_CU row as a bindable entity. Each value property uses the row
''' when one is attached and TempMode is off, and otherwise a private field, raising PropertyChanged
''' on every set in either case. CopyToTemp fills the private fields from another entity's
''' properties, and CopyFromTemp writes such fields back through this entity's properties. CopyFrom
''' copies property to property. With TempMode, edits can therefore be held apart from the row and
''' committed later.
''' </summary>
<Serializable()>
Public Class clsKleinteil_Positionen_CUEntity
    Implements System.ComponentModel.INotifyPropertyChanged

    Private objRow As tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow

    Public Property Row As tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow
        Get
            Return objRow
        End Get

        Set(value As tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow)
            objRow = value
        End Set
    End Property

    ''' <summary>
    ''' While True, every property uses the private fields even if a row is attached, so edits stay
    ''' out of the row.
    ''' </summary>
    Public Property TempMode As Boolean

    ''' <summary>
    ''' Reads Src's private fields directly, not its row, and assigns them through this entity's
    ''' properties. Called on itself with TempMode off, it moves the buffered values into the
    ''' attached row.
    ''' </summary>
    Public Sub CopyFromTemp(Src As clsKleinteil_Positionen_CUEntity)

        Me.KopfNummer = Src.strKopfNummer
        Me.AuftragStatus = Src.intAuftragStatus
        Me.LaufendeNummer = Src.intLaufendeNummer
        Me.MaterialArt = Src.intMaterialArt
        Me.Gewicht = Src.dblGewicht
        Me.Preisbasis = Src.dblPreisbasis
    End Sub

    ''' <summary>
    ''' Reads Src through its properties, so from its row or its fields according to Src's state. It
    ''' writes straight into this entity's fields and raises no PropertyChanged.
    ''' </summary>
    Public Sub CopyToTemp(Src As clsKleinteil_Positionen_CUEntity)

        strKopfNummer = Src.KopfNummer
        intAuftragStatus = Src.AuftragStatus
        intLaufendeNummer = Src.LaufendeNummer
        intMaterialArt = Src.MaterialArt
        dblGewicht = Src.Gewicht
        dblPreisbasis = Src.Preisbasis
    End Sub

    ''' <summary>
    ''' Both sides go through their properties, so each follows its own row-or-field choice. Six
    ''' notifications are raised here.
    ''' </summary>
    Public Sub CopyFrom(Src As clsKleinteil_Positionen_CUEntity)

        Me.KopfNummer = Src.KopfNummer
        Me.AuftragStatus = Src.AuftragStatus
        Me.LaufendeNummer = Src.LaufendeNummer
        Me.MaterialArt = Src.MaterialArt
        Me.Gewicht = Src.Gewicht
        Me.Preisbasis = Src.Preisbasis
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private strKopfNummer As String

    Public Property KopfNummer As String
        Get
            ' Every property below uses this same row-or-field rule.
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return strKopfNummer
            Else
                Return objRow.KopfNummer
            End If
        End Get

        Set(value As String)
            If (objRow Is Nothing OrElse TempMode = True) Then
                strKopfNummer = value
            Else
                objRow.KopfNummer = value
            End If

            PropertyChanged("KopfNummer")
        End Set
    End Property

    Private intAuftragStatus As Integer

    Public Property AuftragStatus As Integer
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return intAuftragStatus
            Else
                Return objRow.AuftragStatus
            End If
        End Get

        Set(value As Integer)
            If (objRow Is Nothing OrElse TempMode = True) Then
                intAuftragStatus = value
            Else
                objRow.AuftragStatus = value
            End If

            PropertyChanged("AuftragStatus")
        End Set
    End Property

    Private intLaufendeNummer As Integer

    Public Property LaufendeNummer As Integer
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return intLaufendeNummer
            Else
                Return objRow.LaufendeNummer
            End If
        End Get

        Set(value As Integer)
            If (objRow Is Nothing OrElse TempMode = True) Then
                intLaufendeNummer = value
            Else
                objRow.LaufendeNummer = value
            End If

            PropertyChanged("LaufendeNummer")
        End Set
    End Property

    Private intMaterialArt As Integer

    Public Property MaterialArt As Integer
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return intMaterialArt
            Else
                Return objRow.MaterialArt
            End If
        End Get

        Set(value As Integer)
            If (objRow Is Nothing OrElse TempMode = True) Then
                intMaterialArt = value
            Else
                objRow.MaterialArt = value
            End If

            PropertyChanged("MaterialArt")
        End Set
    End Property

    Private dblGewicht As Double

    Public Property Gewicht As Double
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return dblGewicht
            Else
                Return objRow.Gewicht
            End If
        End Get

        Set(value As Double)
            If (objRow Is Nothing OrElse TempMode = True) Then
                dblGewicht = value
            Else
                objRow.Gewicht = value
            End If

            PropertyChanged("Gewicht")
        End Set
    End Property

    ''' <summary>
    ''' Scaled view of Gewicht: Gewicht 0.25 reads as 25, and setting 25 stores 0.25. This setter
    ''' raises both notifications, but setting Gewicht directly does not raise GewichtPro100.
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

    Private dblPreisbasis As Double

    Public Property Preisbasis As Double
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return dblPreisbasis
            Else
                Return objRow.Preisbasis
            End If
        End Get

        Set(value As Double)
            If (objRow Is Nothing OrElse TempMode = True) Then
                dblPreisbasis = value
            Else
                objRow.Preisbasis = value
            End If

            PropertyChanged("Preisbasis")
        End Set
    End Property

    ''' <summary>
    ''' Plain property: unlike the HL entity, assigning it copies nothing from the parent.
    ''' </summary>
    Public Property ParentPos As clsKleinteilElementeEntity

    ''' <summary>
    ''' R may be Nothing. In that case all values live in the private fields until a row is
    ''' assigned.
    ''' </summary>
    Sub New(AParentPos As clsKleinteilElementeEntity,
            R As tblKleinteil_Positionen_CU.Kleinteil_Positionen_CURow)
        objRow = R
        ParentPos = AParentPos
    End Sub

End Class
