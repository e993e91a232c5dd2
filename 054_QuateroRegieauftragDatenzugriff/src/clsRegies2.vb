' Holds four small data-access types. A VAT rate wraps an optional typed dataset row and falls
' back to the base class values when no row is attached. A note type reads and writes its fields
' straight on a Bemerkung row. A loader fills the project table once on construction. A helper
' writes a connection string into the application settings.
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Kostenueberwachung.Datenzugriff


Public Class clsRegieMWSTSatz
    Inherits clsMWSTSatz

    ''' <summary>
    ''' When this is Nothing, every overridden property falls back to the base class values.
    ''' </summary>
    Public objRow As tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeRow
    Public Overrides Property ID As Byte
        Get
            If objRow Is Nothing Then
                Return MyBase.ID
            Else
                Return objRow.MWSTID
            End If
        End Get
        Set(value As Byte)
            If Not objRow Is Nothing Then
                objRow.MWSTID = Me.ID
            End If
            MyBase.ID = value
        End Set
    End Property

    Public Overrides Property MWSTSatzProzent As Double
        Get
            If objRow Is Nothing Then
                Return MyBase.MWSTSatzProzent
            Else
                ' The row stores the rate as a fraction and the property exposes percent, so Satz
                ' 0.19 reads as 19.0. Setting 7 stores 0.07 in the row and 7 in the base.
                Return objRow.Satz * 100.0
            End If
        End Get
        Set(value As Double)

            If Not objRow Is Nothing Then
                objRow.Satz = value / 100.0

            End If
            MyBase.MWSTSatzProzent = value
        End Set
    End Property


    Public Overrides Property GegenKonto As String
        Get
            If objRow Is Nothing Then
                Return MyBase.GegenKonto
            Else
                Return objRow.GegenKonto
            End If
        End Get
        Set(value As String)
            ' Unlike the other properties, this writes to either the row or the base class, never
            ' both. PropertyChanged fires in both cases.
            If objRow Is Nothing Then
                MyBase.GegenKonto = value
            Else
                objRow.GegenKonto = value
            End If
            PropertyChanged("GegenKonto")
        End Set
    End Property

    Public Sub New(ByVal R As tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeRow, ByVal Bez As String)
        ' R must not be Nothing. Its fraction is turned into percent before reaching the base
        ' constructor.
        MyBase.New(R.MWSTID, R.Satz * 100.0, Bez)
        objRow = R
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal MWSTProzent As Double, ByVal ABezeichnung As String)
        MyBase.New(ID, MWSTProzent, ABezeichnung)
    End Sub

    ''' <summary>
    ''' With no row attached, all values live only in the base class.
    ''' </summary>
    Public Sub New()
    End Sub
End Class

<Serializable()>
Public Class clsRegie_Bemerkung
    Inherits clsBaseProjektRegieNotiz

    ''' <summary>
    ''' Shadows the base Row with a typed cast. Every property below reads or writes this row
    ''' directly, so a row must be assigned first.
    ''' </summary>
    Public Overloads Property Row As tblKleinteil_Bemerkung.Kleinteil_BemerkungRow
        Get
            Return CType(MyBase.Row, tblKleinteil_Bemerkung.Kleinteil_BemerkungRow)
        End Get
        Set(value As tblKleinteil_Bemerkung.Kleinteil_BemerkungRow)
            MyBase.Row = value
        End Set
    End Property

    Public Overrides Property AuftragNr As String
        Get
            Return Me.Row.AuftragNr
        End Get
        Set(ByVal value As String)

            Me.Row.AuftragNr = value
            PropertyChanged("AuftragNr")
        End Set
    End Property


    Public Property AuftragStatus As Int32
        Get
            Return Me.Row.AuftragStatus
        End Get
        Set(ByVal value As Int32)
            Me.Row.AuftragStatus = value
            PropertyChanged("AuftragStatus")

        End Set
    End Property

    Public Property SonstKey As String
        Get
            Return Me.Row.SonstKey
        End Get
        Set(value As String)
            Me.Row.SonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property

    Public Sub New(ByVal ParentModel As Object, ByVal R As tblKleinteil_Bemerkung.Kleinteil_BemerkungRow)
        MyBase.New(ParentModel, R)


    End Sub

    Public Sub New()
        ' This leaves Row as Nothing, so Row must be set before AuftragNr, AuftragStatus or
        ' SonstKey are used.
        MyBase.New(Nothing, Nothing)
    End Sub
End Class

Public Class clsTerminArten

    Public ReadOnly Property Table As tblpm_Projekte.pm_ProjekteDataTable
        Get
            Return Me.objTable
        End Get
    End Property
    Private objTable As tblpm_Projekte.pm_ProjekteDataTable
    Public Sub New()

        Dim TA As New tblpm_ProjekteTableAdapters.pm_ProjekteTableAdapter


        ' The whole table is fetched once here. Table then returns this snapshot and never reloads
        ' it.
        objTable = TA.GetData()
        TA = Nothing

    End Sub

End Class

Public Class DBConnect

    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
        'Settings speichern
        Dim CfgSettings As My.MySettings
        CfgSettings = My.MySettings.Default
        ' Any error while writing the setting goes to a message box instead of up to the caller,
        ' so the caller cannot tell whether the value was stored.
        Try
            CfgSettings.Item("DBConnect") = SQLConnectString
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try
    End Sub
    Public Sub New()

    End Sub
End Class
