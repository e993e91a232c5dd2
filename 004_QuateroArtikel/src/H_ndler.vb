' Represents one supplier record from table Händler, keyed by the HKZ passed to the constructor,
' which every query matches against the Nummer column. Construction first loads the Datanorm
' import switches and folder from the global defaults, and Lesen then overwrites them with the
' stored row if one exists. Bearbeiten updates the row and Anlegen inserts it, both through the
' same FelderBesetzen column list, with SchonDa as the existence check. Setting DatanormPfad also
' creates that folder on disk when it does not exist.
Imports Quatero.Basis.Datentypen

Partial Public Class Sätze

    Public Class Händler
        ''' <summary>
        ''' Record key for every query here and the value written to the Nummer column. The public
        ''' Nummer property is never used as a key; Bearbeiten only checks that it is filled.
        ''' </summary>
        Private m_HKZ As String
        Public Property Nummer As String
        Public Property Name As String
        Public Property KundenNummer As String
        Public Property DatanormDatei As String
        Public Property LetzteDatanormDatei As String
        Public Property NummerBeiLieferant As String
        Public Property NummerBeiUns As String

        ''' <summary>
        ''' Every assignment checks the folder and creates it if it is missing. This includes the
        ''' assignments in DatanormVorgabenLesen and PropertiesBesetzen, so constructing or reading
        ''' a record can create directories.
        ''' </summary>
        Public Property DatanormPfad As String
            Get
                Return m_DatanormPfad
            End Get
            Set(value As String)
                m_DatanormPfad = value
                If Not (FileIO.FileSystem.DirectoryExists(m_DatanormPfad)) Then FileIO.FileSystem.CreateDirectory(m_DatanormPfad)
            End Set
        End Property

        Private m_DatanormPfad As String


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
        ''' Seeds the Datanorm switches and folder from VorgabenVerwalten.globalVorgaben. A supplier
        ''' that is not yet read, or has no stored row, therefore starts with the global settings.
        ''' </summary>
        Private Sub DatanormVorgabenLesen()
            Data_LagerLöschen = VorgabenVerwalten.globalVorgaben.Data_LagerLöschen
            Data_LohnMinutenErsetzen = VorgabenVerwalten.globalVorgaben.Data_LohnMinutenErsetzen
            Data_KurztextÄndern = VorgabenVerwalten.globalVorgaben.Data_KurztextÄndern
            Data_FaktorLohnÄndern = VorgabenVerwalten.globalVorgaben.Data_FaktorLohnÄndern
            Data_GesperrtePreiseNichtÄndern = VorgabenVerwalten.globalVorgaben.Data_GesperrtePreiseNichtÄndern
            Data_MatchcodeÄndern = VorgabenVerwalten.globalVorgaben.Data_MatchcodeÄndern
            Data_MitHistorie = VorgabenVerwalten.globalVorgaben.Data_MitHistorie
            DatanormPfad = VorgabenVerwalten.globalVorgaben.DatanormOrdnerPfad
        End Sub

        ''' <summary>
        ''' Reads only the first row, so the caller must make sure one exists. LetzteDatanormDatei
        ''' and OnlineAPI_Betrieb are not read here and keep their earlier values, while
        ''' FelderBesetzen still writes them.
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
            DatanormPfad = UtilString.NZ(dt.Rows(0)("DatanormPfad"))
        End Sub

        ''' <summary>
        ''' When no row matches, nothing changes and the object keeps the global defaults set by the
        ''' constructor.
        ''' </summary>
        Public Function Lesen() As Boolean
            Dim dt As DataTable
            dt = DatenHandling_Tools.SqlConnector.GetData("SELECT * FROM Händler WHERE Nummer='" & Replace(m_HKZ, "'", "''") & "'")
            If dt.Rows.Count > 0 Then
                PropertiesBesetzen(dt)
            End If

        End Function

        ''' <summary>
        ''' Updates only when Nummer is filled and a row for m_HKZ exists. Every column is rewritten
        ''' from the current properties, so the record should be read with Lesen first to keep
        ''' stored values that were not changed. Errors are shown in a message box.
        ''' </summary>
        Public Function Bearbeiten() As Boolean
            If Not (UtilString.IsStringLeer(Nummer)) AndAlso SchonDa() Then
                Try
                    Dim sqlShort As New Quatero.Basis.Datenbank.SqlShortUpdate("Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")
                    FelderBesetzen(sqlShort)
                    sqlShort.Execute()
                Catch Ex As Exception
                    MsgBox(Ex.ToString)
                End Try
            End If
        End Function

        ''' <summary>
        ''' True when a DLookUp of Nummer for the key returns a non-empty value.
        ''' </summary>
        Public Function SchonDa() As Boolean
            Return Not (UtilInt.NumLeer(DatenHandling_Tools.SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" & Replace(m_HKZ, "'", "''") & "'")))
        End Function

        ''' <summary>
        ''' The untyped, late-bound parameter accepts both the insert and the update command. The
        ''' key written to Nummer is m_HKZ, not the Nummer property.
        ''' </summary>
        Private Sub FelderBesetzen(sqlBefehl)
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
        ''' Returns False at once for an empty key or one that already exists. A new record is
        ''' placed after all others: Sortierung becomes the current maximum plus one, so a maximum
        ''' of 7 gives 8.
        ''' </summary>
        Public Function Anlegen() As Boolean
            If UtilString.IsStringLeer(m_HKZ) OrElse SchonDa() Then
                Return False
            Else
                Try
                    Dim sqlShort As New Quatero.Basis.Datenbank.SqlShortInsert("Händler")
                    Me.Sortierung = (UtilInt.NZ((DatenHandling_Tools.SqlConnector.DMax("Sortierung", "Händler", "")))) + 1
                    FelderBesetzen(sqlShort)
                    sqlShort.Execute()
                Catch Ex As Exception
                    MsgBox(Ex.ToString)
                End Try
            End If
        End Function

        ''' <summary>
        ''' The key cannot be changed later, since m_HKZ has no setter; the global defaults are
        ''' loaded before any Lesen call can overwrite them.
        ''' </summary>
        Public Sub New(ByVal HKZ As String)
            m_HKZ = HKZ
            DatanormVorgabenLesen()
        End Sub
    End Class
End Class
