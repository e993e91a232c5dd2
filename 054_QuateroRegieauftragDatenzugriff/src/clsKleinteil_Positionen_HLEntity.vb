' Extends the inherited heating-label position data with KopfNummer and LaufendeNummer. Each is
' stored in the attached Kleinteil_Positionen_HL row, or in a private field when there is no row
' or TempMode is on. Assigning ParentPos copies the parent's KopfNummer and Zähler into these two
' values. The constructors set the row before the parent, so that copy lands in the row when one
' is given. The copy methods run the base copy first and then handle the two values the same way.
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.DataSets

<Serializable()>
Public Class clsKleinteil_Positionen_HLEntity
    Inherits clsHeatinglabel_Positionsdaten
    Implements System.ComponentModel.INotifyPropertyChanged

    Public Property Row As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLRow
        Get
            Return objRow
        End Get

        Set(value As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLRow)
            objRow = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new product type list on each read and returns FreieMengeMöglich of the first entry
    ''' whose ID equals Produkttyp. If none matches, First throws and the result is False, as it is
    ''' for any other exception.
    ''' </summary>
    Public ReadOnly Property FreieMengeMoeglich As Boolean
        Get
            Dim Prd As HeatingLabel_Produkttypen

            Prd = New HeatingLabel_Produkttypen
            Dim itm = From P As HeatingLabelProdukttyp In Prd
                      Where P.ID = Produkttyp
            Try
                Return itm.First.FreieMengeMöglich
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Overrides Sub CopyFromTemp(Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyFromTemp(Src)

        With DirectCast(Src, clsKleinteil_Positionen_HLEntity)
            ' Src's private fields are read directly and written through this entity's properties,
            ' so they reach the row when one is attached.
            Me.KopfNummer = .strKopfNummer
            Me.LaufendeNummer = .intLaufendeNummer
        End With
    End Sub

    Public Overrides Sub CopyToTemp(Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyToTemp(Src)

        With DirectCast(Src, clsKleinteil_Positionen_HLEntity)
            strKopfNummer = .KopfNummer
            intLaufendeNummer = .LaufendeNummer
        End With
    End Sub

    Public Overrides Sub CopyFrom(Src As clsHeatinglabel_Positionsdaten)
        MyBase.CopyFrom(Src)

        With DirectCast(Src, clsKleinteil_Positionen_HLEntity)
            Me.KopfNummer = .KopfNummer
            Me.LaufendeNummer = .LaufendeNummer
        End With

    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private strKopfNummer As String

    Public Property KopfNummer As String
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return strKopfNummer
            Else
                Return objRow.Item("KopfNummer")
            End If
        End Get

        Set(value As String)
            If (objRow Is Nothing OrElse TempMode = True) Then
                strKopfNummer = value
            Else
                objRow.Item("KopfNummer") = value
            End If

            PropertyChanged("KopfNummer")
        End Set
    End Property

    Private intLaufendeNummer As Integer

    Public Property LaufendeNummer As Integer
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return intLaufendeNummer
            Else
                Return objRow.Item("LaufendeNummer")
            End If
        End Get

        Set(value As Integer)
            If (objRow Is Nothing OrElse TempMode = True) Then
                intLaufendeNummer = value
            Else
                objRow.Item("LaufendeNummer") = value
            End If

            PropertyChanged("LaufendeNummer")
        End Set
    End Property

    Private objParentPos As clsKleinteilElementeEntity

    Public Property ParentPos As clsKleinteilElementeEntity
        Get
            Return objParentPos
        End Get

        Set(value As clsKleinteilElementeEntity)
            objParentPos = value
            ' Nothing leaves the two values as they are. Otherwise they are set through the
            ' properties, so the row or the field is updated and notifications are raised.
            If objParentPos IsNot Nothing Then
                KopfNummer = objParentPos.KopfNummer
                LaufendeNummer = objParentPos.Zähler
            End If
        End Set
    End Property

    Sub New(AParentPos As clsKleinteilElementeEntity,
            R As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLRow)
        ' The row is set first so that the ParentPos setter below writes into the row rather than
        ' into the private fields.
        objRow = R
        ParentPos = AParentPos
    End Sub

    Sub New(AParentPos As clsKleinteilElementeEntity)
        ' With no row, the parent's values go into the private fields.
        MyClass.New(AParentPos, Nothing)
    End Sub

End Class
