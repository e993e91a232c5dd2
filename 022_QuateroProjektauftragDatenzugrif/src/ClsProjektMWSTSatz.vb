''' <summary>
''' Adapts an Auftrag_MWSTSaetzeRow to the base clsMWSTSatz. When a row is attached, ID, percentage
''' and GegenKonto are read from and written to the row; otherwise the base values are used. The row
''' holds the rate as a fraction and the property exposes percent: a Satz of 0.19 reads as 19, and
''' setting 7 stores 0.07.
''' </summary>
Public Class clsProjektMWSTSatz
    Inherits Quatero.ProjektRegieauftrag.Basis.clsMWSTSatz

    Public objRow As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow

    Public Overrides Property ID As Byte
        Get
            If objRow Is Nothing Then Return MyBase.ID
            Return objRow.MWSTID
        End Get
        Set(ByVal value As Byte)
            If objRow IsNot Nothing Then objRow.MWSTID = value
            MyBase.ID = value
        End Set
    End Property

    Public Overrides Property MWSTSatzProzent As Double
        Get
            If objRow Is Nothing Then Return MyBase.MWSTSatzProzent
            Return objRow.Satz * 100
        End Get
        Set(ByVal value As Double)
            If objRow IsNot Nothing Then objRow.Satz = value / 100
            MyBase.MWSTSatzProzent = value
        End Set
    End Property

    Public Overrides Property GegenKonto As String
        Get
            If objRow Is Nothing Then Return MyBase.GegenKonto
            Return objRow.GegenKonto
        End Get
        Set(ByVal value As String)
            ' Unlike ID and the rate, which write to both the row and the base, GegenKonto writes
            ' to only one of them.
            If objRow Is Nothing Then
                MyBase.GegenKonto = value
            Else
                objRow.GegenKonto = value
            End If
            PropertyChanged("GegenKonto")
        End Set
    End Property

    Public Sub New(ByVal R As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow, ByVal Bez As String)
        ' The base receives the row's values at construction, so it keeps them as a fallback if
        ' objRow is later cleared.
        MyBase.New(R.MWSTID, R.Satz * 100, Bez)
        objRow = R
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal MWSTProzent As Double, ByVal ABezeichnung As String)
        MyBase.New(ID, MWSTProzent, ABezeichnung)
    End Sub

    Public Sub New()

    End Sub
End Class
