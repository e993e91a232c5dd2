' Provides two base classes for records backed by a DataRow. The first exposes the AuftragNr,
' Status and SonstKey columns of the row assigned by ReadFromDataRow and reports each write
' through PropertyChanged. The second keeps a dirty flag and a new-record flag; its
' PropertyChanged marks the object dirty unless the caller passes SetDirty False, and its row
' constructor binds the row right after base construction.
Option Compare Text
Imports Quatero.ProjektRegieauftrag.basis
Imports Quatero.Basis
Imports system.data
Imports Quatero.Basis.Datentypen

Public MustInherit Class clsBaseAuftragStatusSonstKeyDatenhandling
    Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    ''' <summary>
    ''' Row that every column property reads and writes; it is Nothing until ReadFromDataRow assigns
    ''' it, and only AuftragNr returns an empty string in that state while the other getters access
    ''' it directly.
    ''' </summary>
    Friend objRow As DataRow

    Public Property AuftragNr() As String
        Get
            If objRow Is Nothing Then
                Return ""

            End If
            Return objRow("AuftragNr")
        End Get
        Set(ByVal Value As String)

            objRow("AuftragNr") = Value
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Public Overridable Property AuftragStatus() As evrovanProjektauftrag.TypAuftragStatus
        Get
            Return objRow("Status")
        End Get
        Set(ByVal Value As evrovanProjektauftrag.TypAuftragStatus)

            objRow("Status") = Value
            PropertyChanged("Status")
        End Set
    End Property

    Public Overridable Property SonstKey As String
        Get
            ' ToString makes a DBNull column read as an empty string instead of failing a cast to
            ' String.
            Return objRow("SonstKey").ToString
        End Get
        Set(ByVal Value As String)
            objRow("SonstKey") = Value
            PropertyChanged("SonstKey")
        End Set
    End Property

    ''' <summary>
    ''' True when the status that GetStatusFürUnterpos maps for sub-positions is neither PosLöschung
    ''' nor PosTemp.
    ''' </summary>
    Private Shared Function TabelleMitSonstKey(ByVal Status As evrovanProjektauftrag.TypAuftragStatus) As Boolean
        Return evrovanProjektauftrag.GetStatusFürUnterpos(Status) <> evrovanProjektauftrag.TypAuftragStatus.PosLöschung AndAlso evrovanProjektauftrag.GetStatusFürUnterpos(Status) <> evrovanProjektauftrag.TypAuftragStatus.PosTemp
    End Function

    Private Function TabelleMitSonstKey() As Boolean
        Return TabelleMitSonstKey(Me.AuftragStatus)
    End Function


#Region "DataBinding"
    Public Overrides Sub ReadFromDataRow(ByVal Row As System.data.DataRow)
        objRow = Row
    End Sub

#End Region

End Class

Public MustInherit Class clsBaseDatenhandling2
    Inherits Global.Quatero.Basis.Datentypen.clsBaseDatenhandling

    Private blnPropertyChangedEventAusloesen As Boolean = True
    Public Property PropertyChangedEventAusloesen() As Boolean
        Get
            Return blnPropertyChangedEventAusloesen
        End Get
        Set(ByVal Value As Boolean)
            blnPropertyChangedEventAusloesen = Value
        End Set
    End Property

    ''' <summary>
    ''' Marks the object dirty for any property name except Dirty itself; bookkeeping properties
    ''' pass SetDirty False. Option Compare Text makes the name test ignore case.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String, Optional ByVal SetDirty As Boolean = True)
        If SetDirty AndAlso Name <> "Dirty" Then
            Dirty = True
        End If

    End Sub

    Private blnNeuerDatensatz As Boolean = False
    Public Overridable Property NeuerDatensatz() As Boolean
        Get
            Return blnNeuerDatensatz
        End Get
        Set(ByVal Value As Boolean)
            blnNeuerDatensatz = Value
            PropertyChanged("NeuerDatensatz", False)
        End Set
    End Property

    Private blnDirty As Boolean
    Public Property Dirty() As Boolean
        Get
            Return blnDirty
        End Get
        Set(ByVal Value As Boolean)
            ' Only a real change is stored and reported, and the notice goes out with SetDirty
            ' False, so the base PropertyChanged does not write Dirty again.
            If blnDirty <> Value Then
                blnDirty = Value
                PropertyChanged("Dirty", False)
            End If
        End Set
    End Property

    Public Overrides Sub SaveChanges()
        Debug.Print(Me.GetType().ToString & " fehlt noch SaveChanges!!!!")
    End Sub


#Region "DataBinding"

    ''' <summary>
    ''' The parameterless constructor runs first so the base object exists before the overridable
    ''' ReadFromDataRow binds the row.
    ''' </summary>
    Public Sub New(ByVal Row As DataRow)
        Me.new
        ReadFromDataRow(Row)
    End Sub

    Public Sub New()
        MyBase.new
    End Sub

#End Region

End Class
