' Holds the settings of one recurring appointment series and gives a way to delete its stored row.
' The settings are a time slot, a series range with an end rule, and weekday, month-day and
' year-date choices, all kept in plain fields behind properties. SetWochentag and GetWochentage
' translate between DayOfWeek values and the seven weekday flags. NeueID and SerieLöschen are the
' only members that use the database, and both work through m_ID in table pm_Serientermine.
' Neither method reads or writes the other settings, so these must be stored elsewhere.
Imports Quatero.Terminplaner.Allgemein.tpConst
Imports QuateRo.Terminplaner.SqlConnector

Public Class tpSerientermin
    ''' <summary>
    ''' Stays 0 until the constructor, the ID setter or NeueID assigns it, and SerieLöschen does
    ''' nothing while it is 0 or negative.
    ''' </summary>
    Private m_ID As Integer
    'Termin
    Private m_VonZeit As DateTime
    Private m_BisZeit As DateTime
    Private m_Dauer As Double
    'Serie
    Private m_Beginn As DateTime              'Beginn Anfang
    Private m_Ende As DateTime                'Ende
    Private m_Serientyp As tpSerienterminTyp  'Serientyp
    Private m_Tage As Integer                 'Tage (alle x-Tage)

    'Woche
    Private m_Montag As Boolean
    Private m_Dienstag As Boolean
    Private m_Mittwoch As Boolean
    Private m_Donnerstag As Boolean
    Private m_Freitag As Boolean
    Private m_Samstag As Boolean
    Private m_Sonntag As Boolean

    'Tag
    Private m_MonatTag As Integer
    Private m_JahrTag As Integer
    Private m_JahrMonat As Integer

    Private m_EndeAnzahl As Integer
    Private m_EndeArt As tpSerienterminEndeArt
    Private m_SerientagTyp As tpSerienterminTagTyp
    Public Property JedeAlleWochen As Integer
    Public Property EndeÜberDauer As Boolean

    ''' <summary>
    ''' Leaves every field at its type default: ID 0, all dates DateTime.MinValue, all flags False,
    ''' and the enum fields at their zero value.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(SerienID As Integer)
        m_ID = SerienID
    End Sub

    ''' <summary>
    ''' Clears all seven flags first, so an earlier multi-day selection is replaced by a single day,
    ''' not extended.
    ''' </summary>
    Public Sub SetWochentag(Wochentag As DayOfWeek)
        m_Montag = False
        m_Dienstag = False
        m_Mittwoch = False
        m_Donnerstag = False
        m_Freitag = False
        m_Samstag = False
        m_Sonntag = False

        ' An integer cast to DayOfWeek outside 0 to 6 matches no case and leaves every flag
        ' cleared.
        Select Case Wochentag
            Case DayOfWeek.Monday
                m_Montag = True
            Case DayOfWeek.Tuesday
                m_Dienstag = True
            Case DayOfWeek.Wednesday
                m_Mittwoch = True
            Case DayOfWeek.Thursday
                m_Donnerstag = True
            Case DayOfWeek.Friday
                m_Freitag = True
            Case DayOfWeek.Saturday
                m_Samstag = True
            Case DayOfWeek.Sunday
                m_Sonntag = True
        End Select
    End Sub

    ''' <summary>
    ''' Builds the list in Monday-to-Sunday order, not in DayOfWeek numeric order. For example, with
    ''' Montag and Sonntag set it returns {Monday, Sunday}, although Sunday has the value 0. With no
    ''' flag set it returns an empty list.
    ''' </summary>
    Public Function GetWochentage() As List(Of DayOfWeek)
        Dim Wochentage As List(Of DayOfWeek) = New List(Of DayOfWeek)()
        If m_Montag Then Wochentage.Add(DayOfWeek.Monday)
        If m_Dienstag Then Wochentage.Add(DayOfWeek.Tuesday)
        If m_Mittwoch Then Wochentage.Add(DayOfWeek.Wednesday)
        If m_Donnerstag Then Wochentage.Add(DayOfWeek.Thursday)
        If m_Freitag Then Wochentage.Add(DayOfWeek.Friday)
        If m_Samstag Then Wochentage.Add(DayOfWeek.Saturday)
        If m_Sonntag Then Wochentage.Add(DayOfWeek.Sunday)

        Return Wochentage
    End Function

    Public Function GetJahrMonat() As String
        ' MonthName needs m_JahrMonat in 1 to 13 and throws otherwise, so the default 0 fails. The
        ' returned name follows the current culture.
        GetJahrMonat = MonthName(m_JahrMonat)
    End Function

    ''' <summary>
    ''' Returns the highest existing ID, not a new one above it, and also stores that value in m_ID.
    ''' An empty table gives 0 through isnull. After a caught exception the function returns the
    ''' Integer default 0 and m_ID keeps its old value.
    ''' </summary>
    Function NeueID() As Integer
        Try
            Dim datTable As DataTable = tpConnect.SqlConnector.GetData("SELECT isnull(MAX(ID), 0) As NeueId FROM pm_Serientermine ")
            If datTable.Rows.Count > 0 Then
                m_ID = CInt(datTable.Rows(0).Item("NeueId"))
                NeueID = m_ID
                Exit Function
            End If
        Catch ex As Exception
            ' In VB, Err.Description carries the message of the exception just caught.
            MsgBox("#tpTerminSerientermin.NeueID# " & vbCrLf & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try
    End Function

    ''' <summary>
    ''' Deletes only the series row with this ID and leaves m_ID unchanged, so the object still
    ''' reports the deleted ID afterwards.
    ''' </summary>
    Sub SerieLöschen()
        If (m_ID > 0) Then
            tpConnect.SqlConnector.RunSql("DELETE FROM pm_Serientermine WHERE ID=" & CStr(m_ID))
        End If
    End Sub

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    ''' <summary>
    ''' VonZeit, BisZeit and Dauer are stored independently, so setting one does not adjust or check
    ''' the others.
    ''' </summary>
    Public Property VonZeit() As DateTime
        Get
            Return m_VonZeit
        End Get
        Set(ByVal value As DateTime)
            m_VonZeit = value
        End Set
    End Property

    Public Property BisZeit() As DateTime
        Get
            Return m_BisZeit
        End Get
        Set(ByVal value As DateTime)
            m_BisZeit = value
        End Set
    End Property

    Public Property Dauer() As Double
        Get
            Return m_Dauer
        End Get
        Set(ByVal value As Double)
            m_Dauer = value
        End Set
    End Property

    ''' <summary>
    ''' Beginn and Ende are likewise not compared, and nothing here stops Ende from lying before
    ''' Beginn.
    ''' </summary>
    Public Property Beginn() As DateTime
        Get
            Return m_Beginn
        End Get
        Set(ByVal value As DateTime)
            m_Beginn = value
        End Set
    End Property

    Public Property Ende() As DateTime
        Get
            Return m_Ende
        End Get
        Set(ByVal value As DateTime)
            m_Ende = value
        End Set
    End Property

    Public Property Serientyp() As tpSerienterminTyp
        Get
            Return m_Serientyp
        End Get
        Set(ByVal value As tpSerienterminTyp)
            m_Serientyp = value
        End Set
    End Property

    Public Property Tage() As Integer
        Get
            Return m_Tage
        End Get
        Set(ByVal value As Integer)
            m_Tage = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike SetWochentag, these weekday setters change only their own flag, which lets callers
    ''' build a selection of several days.
    ''' </summary>
    Public Property Montag As Boolean
        Get
            Return m_Montag
        End Get
        Set(ByVal value As Boolean)
            m_Montag = value
        End Set
    End Property

    Public Property Dienstag As Boolean
        Get
            Return m_Dienstag
        End Get
        Set(ByVal value As Boolean)
            m_Dienstag = value
        End Set
    End Property

    Public Property Mittwoch As Boolean
        Get
            Return m_Mittwoch
        End Get
        Set(ByVal value As Boolean)
            m_Mittwoch = value
        End Set
    End Property

    Public Property Donnerstag As Boolean
        Get
            Return m_Donnerstag
        End Get
        Set(ByVal value As Boolean)
            m_Donnerstag = value
        End Set
    End Property

    Public Property Freitag As Boolean
        Get
            Return m_Freitag
        End Get
        Set(ByVal value As Boolean)
            m_Freitag = value
        End Set
    End Property

    Public Property Samstag As Boolean
        Get
            Return m_Samstag
        End Get
        Set(ByVal value As Boolean)
            m_Samstag = value
        End Set
    End Property

    Public Property Sonntag As Boolean
        Get
            Return m_Sonntag
        End Get
        Set(ByVal value As Boolean)
            m_Sonntag = value
        End Set
    End Property

    Public Property MonatTag As Integer
        Get
            Return m_MonatTag
        End Get
        Set(ByVal value As Integer)
            m_MonatTag = value
        End Set
    End Property

    Public Property JahrTag As Integer
        Get
            Return m_JahrTag
        End Get
        Set(ByVal value As Integer)
            m_JahrTag = value
        End Set
    End Property

    ''' <summary>
    ''' Takes any integer, while GetJahrMonat works only for 1 to 13.
    ''' </summary>
    Public Property JahrMonat As Integer
        Get
            Return m_JahrMonat
        End Get
        Set(ByVal value As Integer)
            m_JahrMonat = value
        End Set
    End Property

    Public Property EndeAnzahl() As Integer
        Get
            Return m_EndeAnzahl
        End Get
        Set(ByVal value As Integer)
            m_EndeAnzahl = value
        End Set
    End Property

    ''' <summary>
    ''' The enum-typed setters store whatever value they receive, including values that are not
    ''' defined members of the enum.
    ''' </summary>
    Public Property EndeArt() As tpSerienterminEndeArt
        Get
            Return m_EndeArt
        End Get
        Set(ByVal value As tpSerienterminEndeArt)
            m_EndeArt = value
        End Set
    End Property

    Public Property SerientagTyp() As tpSerienterminTagTyp
        Get
            Return m_SerientagTyp
        End Get
        Set(ByVal value As tpSerienterminTagTyp)
            m_SerientagTyp = value
        End Set
    End Property

End Class
