' Fetches per-hour customer counts for the hours 08 through 20 from the stored procedure
' Kasse_KundenStunden and exposes them as bindable properties. The register range and the
' date-time range come from the clsUIFinanzbericht passed to the constructor. They are read at the
' moment KundenVerlaufBerechnen runs. Each hour has two properties: the _Wert one receives the raw
' count returned by the database, and the plain one receives that count scaled by
' KundenStundenWertBerechnen. Every setter raises PropertyChanged with its own name, so a bound
' view refreshes as each hour is written.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten.Vorgabewerte

Public Class FinanzStatistik
    Implements INotifyPropertyChanged

#Region "PropertyChanged"
    ''' <summary>
    ''' The interface event is implemented under a private name, so outside code subscribes only
    ''' through INotifyPropertyChanged, and the Friend PropertyChanged sub is where it is raised.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region

    ''' <summary>
    ''' Runs the procedure once and writes all thirteen hour pairs. Any exception from connecting,
    ''' executing or reading a parameter is caught and shown in a message box with the full
    ''' exception text. Properties assigned before the failure keep their new values, and the rest
    ''' keep their old ones.
    ''' </summary>
    Public Sub KundenVerlaufBerechnen()
        Try
            Dim cmSG As New SqlCommand
            Dim Cl As New Basis.Globals
            Dim ErrID As String = Cl.ProgID

            ' The timeout is in seconds, so the procedure may run for up to three hours, and
            ' ExecuteNonQuery blocks the calling thread for that whole time.
            cmSG.CommandTimeout = 10800
            cmSG.Connection = SqlConnector.GetSqlCon()
            cmSG.CommandType = CommandType.StoredProcedure
            cmSG.CommandText = "Kasse_KundenStunden"

            ' The range bounds are read from the report object at call time, so they must be set
            ' before this method runs; later changes take effect only on the next call.
            cmSG.Parameters.AddWithValue("@IN_KassenNr", m_Hauptform.Von_KassenNr)
            cmSG.Parameters.AddWithValue("@IN_Bis_KassenNr", m_Hauptform.Bis_KassenNr)
            cmSG.Parameters.AddWithValue("@IN_VonDatum", m_Hauptform.Von_DatumeUndUhrZeit)
            cmSG.Parameters.AddWithValue("@IN_BisDatum", m_Hauptform.Bis_DatumeUndUhrZeit)
            ' Each hour slot is InputOutput: it is sent with whatever the plain AnzahlKunden
            ' property holds and then replaced by the procedure's output. After an earlier run
            ' that property holds the scaled value, not the raw count, so the value sent differs
            ' between a first call and a repeated call.
            cmSG.Parameters.AddWithValue("@Uhr_08", Me.AnzahlKunden_08)
            cmSG.Parameters("@Uhr_08").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_09", Me.AnzahlKunden_09)
            cmSG.Parameters("@Uhr_09").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_10", Me.AnzahlKunden_10)
            cmSG.Parameters("@Uhr_10").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_11", Me.AnzahlKunden_11)
            cmSG.Parameters("@Uhr_11").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_12", Me.AnzahlKunden_12)
            cmSG.Parameters("@Uhr_12").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_13", Me.AnzahlKunden_13)
            cmSG.Parameters("@Uhr_13").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_14", Me.AnzahlKunden_14)
            cmSG.Parameters("@Uhr_14").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_15", Me.AnzahlKunden_15)
            cmSG.Parameters("@Uhr_15").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_16", Me.AnzahlKunden_16)
            cmSG.Parameters("@Uhr_16").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_17", Me.AnzahlKunden_17)
            cmSG.Parameters("@Uhr_17").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_18", Me.AnzahlKunden_18)
            cmSG.Parameters("@Uhr_18").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_19", Me.AnzahlKunden_19)
            cmSG.Parameters("@Uhr_19").Direction = ParameterDirection.InputOutput
            cmSG.Parameters.AddWithValue("@Uhr_20", Me.AnzahlKunden_20)
            cmSG.Parameters("@Uhr_20").Direction = ParameterDirection.InputOutput

            ' Output parameter values are only available once execution completes, so all reading
            ' happens after this call.
            cmSG.ExecuteNonQuery()

            ' The _Wert property is passed ByRef, so Visual Basic copies the raw count back
            ' through its setter when the function returns. The function's result goes into the
            ' plain property, so both properties raise PropertyChanged for each hour.
            Me.AnzahlKunden_08 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_08").Value), AnzahlKunden_08_Wert)
            Me.AnzahlKunden_09 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_09").Value), AnzahlKunden_09_Wert)
            Me.AnzahlKunden_10 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_10").Value), AnzahlKunden_10_Wert)
            Me.AnzahlKunden_11 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_11").Value), AnzahlKunden_11_Wert)
            Me.AnzahlKunden_12 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_12").Value), AnzahlKunden_12_Wert)
            Me.AnzahlKunden_13 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_13").Value), AnzahlKunden_13_Wert)
            Me.AnzahlKunden_14 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_14").Value), AnzahlKunden_14_Wert)
            Me.AnzahlKunden_15 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_15").Value), AnzahlKunden_15_Wert)
            Me.AnzahlKunden_16 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_16").Value), AnzahlKunden_16_Wert)
            Me.AnzahlKunden_17 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_17").Value), AnzahlKunden_17_Wert)
            Me.AnzahlKunden_18 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_18").Value), AnzahlKunden_18_Wert)
            Me.AnzahlKunden_19 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_19").Value), AnzahlKunden_19_Wert)
            Me.AnzahlKunden_20 = KundenStundenWertBerechnen(UtilInt.NZ(cmSG.Parameters("@Uhr_20").Value), AnzahlKunden_20_Wert)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns one hour's count into a display value: the count as a whole-percent share of
    ''' m_Hauptform.Anzahl_Kunden, multiplied by f and capped at m. Example: 12 of 150 gives
    ''' 12*100/150 = 8, and 8*3 = 24; 40 of 50 gives 80*3 = 240, which is capped to 200. A count or
    ''' total of zero or less yields 0, which also keeps the division from running with a zero
    ''' divisor.
    ''' </summary>
    Private Function KundenStundenWertBerechnen(KundenStunde As Integer, ByRef FeldEffektivWert As Integer) As Integer
        Dim Wert As Integer = 0
        Dim f As Integer = 3
        Dim m As Integer = 200

        ' The raw count goes back through the ByRef argument before any scaling, so it is stored
        ' even when the scaled result is 0.
        FeldEffektivWert = KundenStunde

        If KundenStunde > 0 Then
            If m_Hauptform.Anzahl_Kunden > 0 Then
                ' Int truncates the percentage before multiplying, so uncapped results are always
                ' multiples of 3: 8.9 percent becomes 8 and gives 24, not 26.7.
                Wert = Int(KundenStunde * 100 / m_Hauptform.Anzahl_Kunden) * f
            End If
        End If
        ' The cap applies after scaling, so a whole percentage of 67 or more yields 200, while 66
        ' gives 198.
        If Wert > m Then
            Wert = m
        End If
        KundenStundenWertBerechnen = Wert
    End Function

    ''' <summary>
    ''' The _Wert properties hold the raw per-hour counts and are filled only through the ByRef
    ''' argument of KundenStundenWertBerechnen. Each setter raises PropertyChanged even when the
    ''' value is unchanged.
    ''' </summary>
    Private m_AnzahlKunden_08_Wert As Integer
    Public Property AnzahlKunden_08_Wert() As Integer
        Get
            Return m_AnzahlKunden_08_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_08_Wert = value
            PropertyChanged("AnzahlKunden_08_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_09_Wert As Integer
    Public Property AnzahlKunden_09_Wert() As Integer
        Get
            Return m_AnzahlKunden_09_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_09_Wert = value
            PropertyChanged("AnzahlKunden_09_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_10_Wert As Integer
    Public Property AnzahlKunden_10_Wert() As Integer
        Get
            Return m_AnzahlKunden_10_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_10_Wert = value
            PropertyChanged("AnzahlKunden_10_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_11_Wert As Integer
    Public Property AnzahlKunden_11_Wert() As Integer
        Get
            Return m_AnzahlKunden_11_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_11_Wert = value
            PropertyChanged("AnzahlKunden_11_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_12_Wert As Integer
    Public Property AnzahlKunden_12_Wert() As Integer
        Get
            Return m_AnzahlKunden_12_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_12_Wert = value
            PropertyChanged("AnzahlKunden_12_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_13_Wert As Integer
    Public Property AnzahlKunden_13_Wert() As Integer
        Get
            Return m_AnzahlKunden_13_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_13_Wert = value
            PropertyChanged("AnzahlKunden_13_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_14_Wert As Integer
    Public Property AnzahlKunden_14_Wert() As Integer
        Get
            Return m_AnzahlKunden_14_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_14_Wert = value
            PropertyChanged("AnzahlKunden_14_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_15_Wert As Integer
    Public Property AnzahlKunden_15_Wert() As Integer
        Get
            Return m_AnzahlKunden_15_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_15_Wert = value
            PropertyChanged("AnzahlKunden_15_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_16_Wert As Integer
    Public Property AnzahlKunden_16_Wert() As Integer
        Get
            Return m_AnzahlKunden_16_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_16_Wert = value
            PropertyChanged("AnzahlKunden_16_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_17_Wert As Integer
    Public Property AnzahlKunden_17_Wert() As Integer
        Get
            Return m_AnzahlKunden_17_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_17_Wert = value
            PropertyChanged("AnzahlKunden_17_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_18_Wert As Integer
    Public Property AnzahlKunden_18_Wert() As Integer
        Get
            Return m_AnzahlKunden_18_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_18_Wert = value
            PropertyChanged("AnzahlKunden_18_Wert")
        End Set
    End Property

    Private m_AnzahlKunden_19_Wert As Integer
    Public Property AnzahlKunden_19_Wert() As Integer
        Get
            Return m_AnzahlKunden_19_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_19_Wert = value
            PropertyChanged("AnzahlKunden_19_Wert")
        End Set
    End Property

    ''' <summary>
    ''' The hours 08 to 20 are fixed in both property groups, in the parameter list and in the
    ''' assignment block, so adding an hour means changing all four places.
    ''' </summary>
    Private m_AnzahlKunden_20_Wert As Integer
    Public Property AnzahlKunden_20_Wert() As Integer
        Get
            Return m_AnzahlKunden_20_Wert
        End Get
        Set(value As Integer)
            m_AnzahlKunden_20_Wert = value
            PropertyChanged("AnzahlKunden_20_Wert")
        End Set
    End Property

    ''' <summary>
    ''' After KundenVerlaufBerechnen these plain properties hold scaled values from 0 to 200, and
    ''' they also supply the input values sent for the InputOutput parameters.
    ''' </summary>
    Private m_AnzahlKunden_08 As Integer
    Public Property AnzahlKunden_08() As Integer
        Get
            Return m_AnzahlKunden_08
        End Get
        Set(value As Integer)
            m_AnzahlKunden_08 = value
            PropertyChanged("AnzahlKunden_08")
        End Set
    End Property

    Private m_AnzahlKunden_09 As Integer
    Public Property AnzahlKunden_09() As Integer
        Get
            Return m_AnzahlKunden_09
        End Get
        Set(value As Integer)
            m_AnzahlKunden_09 = value
            PropertyChanged("AnzahlKunden_09")
        End Set
    End Property

    Private m_AnzahlKunden_10 As Integer
    Public Property AnzahlKunden_10() As Integer
        Get
            Return m_AnzahlKunden_10
        End Get
        Set(value As Integer)
            m_AnzahlKunden_10 = value
            PropertyChanged("AnzahlKunden_10")
        End Set
    End Property

    Private m_AnzahlKunden_11 As Integer
    Public Property AnzahlKunden_11() As Integer
        Get
            Return m_AnzahlKunden_11
        End Get
        Set(value As Integer)
            m_AnzahlKunden_11 = value
            PropertyChanged("AnzahlKunden_11")
        End Set
    End Property

    Private m_AnzahlKunden_12 As Integer
    Public Property AnzahlKunden_12() As Integer
        Get
            Return m_AnzahlKunden_12
        End Get
        Set(value As Integer)
            m_AnzahlKunden_12 = value
            PropertyChanged("AnzahlKunden_12")
        End Set
    End Property

    Private m_AnzahlKunden_13 As Integer
    Public Property AnzahlKunden_13() As Integer
        Get
            Return m_AnzahlKunden_13
        End Get
        Set(value As Integer)
            m_AnzahlKunden_13 = value
            PropertyChanged("AnzahlKunden_13")
        End Set
    End Property

    Private m_AnzahlKunden_14 As Integer
    Public Property AnzahlKunden_14() As Integer
        Get
            Return m_AnzahlKunden_14
        End Get
        Set(value As Integer)
            m_AnzahlKunden_14 = value
            PropertyChanged("AnzahlKunden_14")
        End Set
    End Property

    Private m_AnzahlKunden_15 As Integer
    Public Property AnzahlKunden_15() As Integer
        Get
            Return m_AnzahlKunden_15
        End Get
        Set(value As Integer)
            m_AnzahlKunden_15 = value
            PropertyChanged("AnzahlKunden_15")
        End Set
    End Property

    Private m_AnzahlKunden_16 As Integer
    Public Property AnzahlKunden_16() As Integer
        Get
            Return m_AnzahlKunden_16
        End Get
        Set(value As Integer)
            m_AnzahlKunden_16 = value
            PropertyChanged("AnzahlKunden_16")
        End Set
    End Property

    Private m_AnzahlKunden_17 As Integer
    Public Property AnzahlKunden_17() As Integer
        Get
            Return m_AnzahlKunden_17
        End Get
        Set(value As Integer)
            m_AnzahlKunden_17 = value
            PropertyChanged("AnzahlKunden_17")
        End Set
    End Property

    Private m_AnzahlKunden_18 As Integer
    Public Property AnzahlKunden_18() As Integer
        Get
            Return m_AnzahlKunden_18
        End Get
        Set(value As Integer)
            m_AnzahlKunden_18 = value
            PropertyChanged("AnzahlKunden_18")
        End Set
    End Property

    Private m_AnzahlKunden_19 As Integer
    Public Property AnzahlKunden_19() As Integer
        Get
            Return m_AnzahlKunden_19
        End Get
        Set(value As Integer)
            m_AnzahlKunden_19 = value
            PropertyChanged("AnzahlKunden_19")
        End Set
    End Property

    Private m_AnzahlKunden_20 As Integer
    Public Property AnzahlKunden_20() As Integer
        Get
            Return m_AnzahlKunden_20
        End Get
        Set(value As Integer)
            m_AnzahlKunden_20 = value
            PropertyChanged("AnzahlKunden_20")
        End Set
    End Property

    Private m_Hauptform As clsUIFinanzbericht
    ''' <summary>
    ''' The report object supplies the query range and Anzahl_Kunden, the divisor for the scaling,
    ''' for the lifetime of this instance. A Nothing argument makes KundenVerlaufBerechnen fail
    ''' inside its Try block and show the exception text.
    ''' </summary>
    Public Sub New(Hauptform As clsUIFinanzbericht)
        m_Hauptform = Hauptform
    End Sub

End Class
