' Holds one dealer record from the Händler table, keyed by the code passed to the constructor, and
' moves it between the database and its properties. The constructor first fills the Datanorm
' import options and folder from the global defaults. Lesen then overwrites them with the stored
' row when one exists. Anlegen inserts and Bearbeiten updates the row, each only after SchonDa has
' checked whether the key is present. Both pass their command to FelderBesetzen, which writes
' every persisted column; Option Strict Off lets it call AddFeldWithValue late-bound on either
' command type.
Option Strict Off
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar

Partial Public Class Sätze

    Public Class Händler

        ''' <summary>
        ''' Key used in every WHERE clause and written as the Nummer column; it is set once in the
        ''' constructor and is independent of the public Nummer property.
        ''' </summary>
        Private m_HKZ As String    ' Für Lesen verwendet
        Public Property Nummer As String
        Public Property Name As String
        Public Property KundenNummer As String
        Public Property DatanormDatei As String
        Public Property LetzteDatanormDatei As String
        Public Property NummerBeiLieferant As String
        Public Property NummerBeiUns As String
        Private m_DatanormPfad As String
        Public Property DatanormPfad As String
            Get
                Return m_DatanormPfad
            End Get
            Set(ByVal value As String)
                m_DatanormPfad = value
                ' Assigning a non-blank path that does not exist yet creates the folder as a side
                ' effect, so both the defaults and a loaded row can create directories; blank or
                ' whitespace values are stored without touching the file system.
                If Not String.IsNullOrWhiteSpace(m_DatanormPfad) AndAlso Not FileIO.FileSystem.DirectoryExists(m_DatanormPfad) Then
                    FileIO.FileSystem.CreateDirectory(m_DatanormPfad)
                End If
            End Set
        End Property
        Public Property ProzAbweichung As Double
        Public Property Standart As Boolean
        Public Property OnlineAPI_Server As String
        Public Property OnlineAPI_Proxy As String
        Public Property OnlineAPI_ProgName As String
        Public Property OnlineAPI_Mandant As String
        Public Property OnlineAPI_Betrieb As String
        Public Property OnlineAPI_KdNr As String
        Public Property OnlineAPI_Benutzer As String
        Public Property OnlineAPI_Passwort As String
        Public Property Sortierung As Integer
        Public Property NettoPreiseLöschen As Boolean
        Public Property Anzahl As Integer
        Public Property Data_LagerLöschen As Boolean
        Public Property Data_MatchcodeÄndern As Boolean
        Public Property Data_KurztextÄndern As Boolean
        Public Property Data_GesperrtePreiseNichtÄndern As Boolean
        Public Property Data_LohnMinutenErsetzen As Boolean
        Public Property Data_MitHistorie As Boolean
        Public Property Data_FaktorLohnÄndern As Boolean

        ''' <summary>
        ''' Called from the constructor so that a dealer not yet stored starts with the global
        ''' Datanorm settings. DatanormPfad goes through its setter and may create the default
        ''' folder.
        ''' </summary>
        Private Sub DatanormVorgabenLesen()
            Data_LagerLöschen = VorgabenVerwalten.globalVorgaben().Data_LagerLöschen
            Data_LohnMinutenErsetzen = VorgabenVerwalten.globalVorgaben().Data_LohnMinutenErsetzen
            Data_KurztextÄndern = VorgabenVerwalten.globalVorgaben().Data_KurztextÄndern
            Data_FaktorLohnÄndern = VorgabenVerwalten.globalVorgaben().Data_FaktorLohnÄndern
            Data_GesperrtePreiseNichtÄndern = VorgabenVerwalten.globalVorgaben().Data_GesperrtePreiseNichtÄndern
            Data_MatchcodeÄndern = VorgabenVerwalten.globalVorgaben().Data_MatchcodeÄndern
            Data_MitHistorie = VorgabenVerwalten.globalVorgaben().Data_MitHistorie
            DatanormPfad = VorgabenVerwalten.globalVorgaben().DatanormOrdnerPfad
        End Sub

        ''' <summary>
        ''' Reads only the first row, so the caller must ensure at least one row exists, as Lesen
        ''' does. Each value passes through an NZ helper, so database nulls become plain values of
        ''' the property's type.
        ''' </summary>
        Private Sub PropertiesBesetzen(ByVal dt As DataTable)

            Name = UtilString.NZ(dt.Rows(0)("Name"))
            KundenNummer = UtilString.NZ(dt.Rows(0)("KundenNummer"))
            DatanormDatei = UtilString.NZ(dt.Rows(0)("DatanormDatei"))
            NummerBeiLieferant = UtilString.NZ(dt.Rows(0)("NummerBeiLieferant"))
            NummerBeiUns = UtilString.NZ(dt.Rows(0)("NummerBeiUns"))
            ProzAbweichung = UtilDouble.NZ(dt.Rows(0)("ProzAbweichung"))
            Standart = UtilBool.NZ(dt.Rows(0)("Standart"))
            OnlineAPI_Server = UtilString.NZ(dt.Rows(0)("OnlineAPI_Server"))
            OnlineAPI_Proxy = UtilString.NZ(dt.Rows(0)("OnlineAPI_Proxy"))
            OnlineAPI_ProgName = UtilString.NZ(dt.Rows(0)("OnlineAPI_ProgName"))
            OnlineAPI_Mandant = UtilString.NZ(dt.Rows(0)("OnlineAPI_Mandant"))
            OnlineAPI_KdNr = UtilString.NZ(dt.Rows(0)("OnlineAPI_KdNr"))
            OnlineAPI_Benutzer = UtilString.NZ(dt.Rows(0)("OnlineAPI_Benutzer"))
            OnlineAPI_Passwort = UtilString.NZ(dt.Rows(0)("OnlineAPI_Passwort"))
            Sortierung = UtilInt.NZ(dt.Rows(0)("Sortierung"))

            NettoPreiseLöschen = UtilBool.NZ(dt.Rows(0)("NettoPreiseLöschen"))
            Data_LagerLöschen = UtilBool.NZ(dt.Rows(0)("Data_LagerLöschen"))
            Data_LohnMinutenErsetzen = UtilBool.NZ(dt.Rows(0)("Data_LohnMinutenErsetzen"))
            Data_KurztextÄndern = UtilBool.NZ(dt.Rows(0)("Data_KurztextÄndern"))
            Data_FaktorLohnÄndern = UtilBool.NZ(dt.Rows(0)("Data_FaktorLohnÄndern"))
            Data_GesperrtePreiseNichtÄndern = UtilBool.NZ(dt.Rows(0)("Data_GesperrtePreiseNichtÄndern"))
            Data_MatchcodeÄndern = UtilBool.NZ(dt.Rows(0)("Data_MatchcodeÄndern"))
            Data_MitHistorie = UtilBool.NZ(dt.Rows(0)("Data_MitHistorie"))
            ' Assigned through the property, so a stored path that no longer exists is recreated
            ' on load.
            DatanormPfad = UtilString.NZ(dt.Rows(0)("DatanormPfad"))

        End Sub

        Function Lesen() As Boolean
            ' Single quotes in the key are doubled so it stays one SQL string literal; a key
            ' O'Neil becomes 'O''Neil'. Returns False and leaves the defaults from the constructor
            ' in place when no row matches.
            Dim tbl As DataTable = SqlConnector.GetData("SELECT * FROM Händler WHERE Nummer='" & Replace(m_HKZ, "'", "''") & "'")
            If tbl.Rows.Count > 0 Then
                PropertiesBesetzen(tbl)
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Writes only when Nummer is non-empty and a row for the constructor key already exists;
        ''' otherwise it returns False without touching the database.
        ''' </summary>
        Public Function Bearbeiten() As Boolean
            If UtilString.IsStringLeer(Nummer) Then Return False
            If SchonDa() Then
                Try
                    ' The row is chosen by the constructor key, not by the current Nummer
                    ' property.
                    Dim sqlCommand As New SqlShortUpdate("Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")
                    FelderBesetzen(sqlCommand)
                    sqlCommand.Execute()
                    Return True
                Catch ex As Exception
                    ' Database errors are shown to the user and turned into a False result rather
                    ' than passed to the caller.
                    MsgBox(ex.ToString)
                    Return False
                End Try
            Else
                Return False
            End If
        End Function

        Public Function SchonDa() As Boolean
            ' DLookUp fetches the Nummer of a matching row; an empty result means no row exists
            ' for the key.
            Return Not UtilInt.NumLeer(SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'"))
        End Function

        ''' <summary>
        ''' Declared as Object so that both SqlShortUpdate and SqlShortInsert can be passed and
        ''' called late-bound. On an update the Nummer column is rewritten with m_HKZ, so the key
        ''' cannot change through this class.
        ''' </summary>
        Private Sub FelderBesetzen(sqlBefehl As Object)
            sqlBefehl.AddFeldWithValue("Nummer", UtilString.NZ(m_HKZ))
            sqlBefehl.AddFeldWithValue("Name", UtilString.NZ(Name))
            sqlBefehl.AddFeldWithValue("KundenNummer", UtilString.NZ(KundenNummer))
            sqlBefehl.AddFeldWithValue("DatanormDatei", UtilString.NZ(DatanormDatei))
            sqlBefehl.AddFeldWithValue("LetzteDatanormDatei", UtilString.NZ(LetzteDatanormDatei))
            sqlBefehl.AddFeldWithValue("NummerBeiLieferant", UtilString.NZ(NummerBeiLieferant))
            sqlBefehl.AddFeldWithValue("NummerBeiUns", UtilString.NZ(NummerBeiUns))
            sqlBefehl.AddFeldWithValue("ProzAbweichung", UtilDouble.NZ(ProzAbweichung))
            sqlBefehl.AddFeldWithValue("Standart", UtilBool.NZ(Standart))
            sqlBefehl.AddFeldWithValue("OnlineAPI_Server", UtilString.NZ(OnlineAPI_Server))
            sqlBefehl.AddFeldWithValue("OnlineAPI_Proxy", UtilString.NZ(OnlineAPI_Proxy))
            sqlBefehl.AddFeldWithValue("OnlineAPI_ProgName", UtilString.NZ(OnlineAPI_ProgName))
            sqlBefehl.AddFeldWithValue("OnlineAPI_Mandant", UtilString.NZ(OnlineAPI_Mandant))
            sqlBefehl.AddFeldWithValue("OnlineAPI_Betrieb", UtilString.NZ(OnlineAPI_Betrieb))
            sqlBefehl.AddFeldWithValue("OnlineAPI_KdNr", UtilString.NZ(OnlineAPI_KdNr))
            sqlBefehl.AddFeldWithValue("OnlineAPI_Benutzer", UtilString.NZ(OnlineAPI_Benutzer))
            sqlBefehl.AddFeldWithValue("OnlineAPI_Passwort", UtilString.NZ(OnlineAPI_Passwort))
            sqlBefehl.AddFeldWithValue("Sortierung", UtilInt.NZ(Sortierung))
            sqlBefehl.AddFeldWithValue("NettoPreiseLöschen", UtilBool.NZ(NettoPreiseLöschen))
            sqlBefehl.AddFeldWithValue("Data_LagerLöschen", UtilBool.NZ(Data_LagerLöschen))
            sqlBefehl.AddFeldWithValue("Data_LohnMinutenErsetzen", UtilBool.NZ(Data_LohnMinutenErsetzen))
            sqlBefehl.AddFeldWithValue("Data_KurztextÄndern", UtilBool.NZ(Data_KurztextÄndern))
            sqlBefehl.AddFeldWithValue("Data_FaktorLohnÄndern", UtilBool.NZ(Data_FaktorLohnÄndern))
            sqlBefehl.AddFeldWithValue("Data_GesperrtePreiseNichtÄndern", UtilBool.NZ(Data_GesperrtePreiseNichtÄndern))
            sqlBefehl.AddFeldWithValue("Data_MatchcodeÄndern", UtilBool.NZ(Data_MatchcodeÄndern))
            sqlBefehl.AddFeldWithValue("Data_MitHistorie", UtilBool.NZ(Data_MitHistorie))
            sqlBefehl.AddFeldWithValue("DatanormPfad", UtilString.NZ(DatanormPfad))
        End Sub

        ''' <summary>
        ''' Needs a non-empty key that is not yet stored; a duplicate key returns False instead of
        ''' inserting a second row.
        ''' </summary>
        Public Function Anlegen() As Boolean
            If UtilString.IsStringLeer(m_HKZ) Then Return False
            If SchonDa() Then Return False
            Try
                Dim sqlCommand As New SqlShortInsert("Händler")
                ' New dealers are placed after all existing ones: if the highest stored Sortierung
                ' is 4, this record gets 5. The value is assigned to the property before
                ' FelderBesetzen runs so that it is included in the insert.
                Sortierung = UtilInt.NZ(SqlConnector.DMax("Sortierung", "Händler", "")) + 1
                FelderBesetzen(sqlCommand)
                sqlCommand.Execute()
                Return True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Only stores the key and loads defaults; call Lesen afterwards to pick up an existing
        ''' row.
        ''' </summary>
        Public Sub New(ByVal HKZ As String)
            m_HKZ = HKZ
            DatanormVorgabenLesen()
        End Sub
    End Class
End Class
