' Extends the inherited heating-label plant data with a Nummer. It is stored in the attached
' Kleinteil_Heatinglabel row, or in a private field when no row is attached or TempMode is on. The
' three copy methods run the base copy first and then carry Nummer the same way.
Imports Quatero.ProjektRegieauftrag.Basis

<Serializable()>
Public Class clsKleinteil_HeatinglabelEntity
    Inherits clsHeatinglabel_Anlagedaten
    Implements System.ComponentModel.INotifyPropertyChanged

    Public Property Row As tblKleinteil_Heatinglabel.Kleinteil_HeatinglabelRow
        Get
            Return objRow
        End Get

        Set(value As tblKleinteil_Heatinglabel.Kleinteil_HeatinglabelRow)
            objRow = value
        End Set
    End Property

    Public Property Regieauftrag As clsRegieauftrag

    ''' <summary>
    ''' Reads Src's field directly and writes through the Nummer property, so the value reaches this
    ''' object's row when one is attached. A Src of another type makes DirectCast throw.
    ''' </summary>
    Public Overrides Sub CopyFromTemp(Src As clsHeatinglabel_Anlagedaten)
        MyBase.CopyFromTemp(Src)

        Me.Nummer = DirectCast(Src, clsKleinteil_HeatinglabelEntity).strNummer
    End Sub

    Public Overrides Sub CopyToTemp(Src As clsHeatinglabel_Anlagedaten)
        MyBase.CopyToTemp(Src)

        ' Src.Nummer is read through its property, so it comes from Src's row or from its field,
        ' depending on Src's own state.
        strNummer = DirectCast(Src, clsKleinteil_HeatinglabelEntity).Nummer
    End Sub

    Public Overrides Sub CopyFrom(Src As clsHeatinglabel_Anlagedaten)
        MyBase.CopyFrom(Src)

        Me.Nummer = DirectCast(Src, clsKleinteil_HeatinglabelEntity).Nummer
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overrides the base hook so that notifications raised by the base class surface as this
    ''' class's PropertyChanged event.
    ''' </summary>
    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private strNummer As String

    Public Property Nummer As String
        Get
            If (objRow Is Nothing OrElse TempMode = True) Then
                Return strNummer
            Else
                Return objRow.Item("Nummer")
            End If
        End Get

        Set(value As String)
            If (objRow Is Nothing OrElse TempMode = True) Then
                strNummer = value
            Else
                objRow.Item("Nummer") = value
            End If

            PropertyChanged("Nummer")
        End Set
    End Property

    Sub New(P As clsRegieauftrag)
        MyClass.New(P, Nothing)
    End Sub

    Sub New(P As clsRegieauftrag, R As tblKleinteil_Heatinglabel.Kleinteil_HeatinglabelRow)
        Regieauftrag = P
        objRow = R
    End Sub

End Class
