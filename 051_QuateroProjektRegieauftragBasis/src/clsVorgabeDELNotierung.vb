''' <summary>
''' Wraps one row of the DEL notice table for data binding. Each property reads or writes its column
''' directly and reports the change, so edits go into the row and reach the database only when the
''' owning collection saves its table. MaterialArt lives in the InterneID column.
''' </summary>
Public Class clsVorgabeDELNotierung
    Implements System.ComponentModel.INotifyPropertyChanged

#Region "Instanzvariable"
    Dim objRow As tblArtikel_Rohstoffe_DELNotiz.Artikel_Rohstoffe_DELNotizRow
    Dim intMaterialArt As clsBase_DEL_Notierung.TypDELNotizMaterialien
#End Region

#Region "Properties"
    Public Property MaterialArt As clsBase_DEL_Notierung.TypDELNotizMaterialien
        Get
            Return objRow.InterneID
        End Get
        Set(value As clsBase_DEL_Notierung.TypDELNotizMaterialien)
            objRow.InterneID = value
            PropertyChanged("MaterialArt")
        End Set
    End Property

    Public Property DELNotierung As Double
        Get
            Return objRow.DEL_Notiz
        End Get
        Set(value As Double)
            objRow.DEL_Notiz = value
            PropertyChanged("DELNotierung")
        End Set
    End Property

    Public Property Merker As String
        Get
            Return objRow.Merker
        End Get
        Set(value As String)
            objRow.Merker = value
            PropertyChanged("Merker")
        End Set
    End Property
#End Region

    Public Sub New(ARow As tblArtikel_Rohstoffe_DELNotiz.Artikel_Rohstoffe_DELNotizRow)
        objRow = ARow
    End Sub

#Region "Event Property Changed"
    ''' <summary>
    ''' The interface event is private under another name and is raised only through the sub below,
    ''' even when a setter gets an unchanged value.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

End Class
