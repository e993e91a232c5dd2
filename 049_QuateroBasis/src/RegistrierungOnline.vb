' Decides whether a program module may be used and whether this workstation may take a licence
' seat. Customer data and module records are stored encrypted in settings and in System_Module,
' and RegCrypt decrypts them with TripleDES keyed by the stored registration key. Trial modules
' count the days of use in System_ModuleDatum, which is guarded by a checksum kept in a setting.
' Concurrent seats are tracked by holding a row lock in an open transaction on
' System_ModuleUsersLog, and a seat counts as live only while sys.dm_tran_locks shows that lock.
' KundenModulFreigeschalten checks for a free seat first, then starts that lock-holding
' registration, and only then checks the module.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo


''' <summary>
''' Instances hold no state of their own: every check reads the registration key and customer number
''' from settings again, and the shared ModulFreigeschalten helpers create a new instance per call.
''' </summary>
Public Class RegistrierungOnline

#Region "Public Class KdKey"
    ''' <summary>
    ''' Five-part customer key kept as a single setting string joined by KDKEY_TRENNZEICHEN;
    ''' LoadKeyElemente and SaveKeyElemente are the two directions of that one format.
    ''' </summary>
    Public Class KdKey
        Public Const KDKEY_TRENNZEICHEN = "-"

        Public Property KdKeyElement1 As String
        Public Property KdKeyElement2 As String
        Public Property KdKeyElement3 As String
        Public Property KdKeyElement4 As String
        Public Property KdKeyElement5 As String

        ''' <summary>
        ''' Loads the five parts only when the stored string splits into exactly five pieces; with
        ''' any other count the properties keep their previous values, which are Nothing on a fresh
        ''' instance.
        ''' </summary>
        Public Sub LoadKeyElemente()
            Dim keyStr As String

            keyStr = Vorgaben.VorgabeStr.GetVorgabewert("EvrovanRegService_KdKey", "")
            Dim arrs As String() = keyStr.Split(KDKEY_TRENNZEICHEN)
            If arrs IsNot Nothing AndAlso arrs.Count = 5 Then
                ' Each part goes through NZLeft with length 5, the same call SaveKeyElemente uses,
                ' so a saved key loads back into the same parts.
                KdKeyElement1 = UtilString.NZLeft(arrs(0), 5)
                KdKeyElement2 = UtilString.NZLeft(arrs(1), 5)
                KdKeyElement3 = UtilString.NZLeft(arrs(2), 5)
                KdKeyElement4 = UtilString.NZLeft(arrs(3), 5)
                KdKeyElement5 = UtilString.NZLeft(arrs(4), 5)
            End If

        End Sub

        ''' <summary>
        ''' Writes the five parts joined by the separator, so a saved key always splits into five
        ''' pieces again on load, even when some parts are empty.
        ''' </summary>
        Public Sub SaveKeyElemente()
            Dim keyStr As String

            keyStr = UtilString.NZLeft(Me.KdKeyElement1, 5) & KDKEY_TRENNZEICHEN &
                     UtilString.NZLeft(Me.KdKeyElement2, 5) & KDKEY_TRENNZEICHEN &
                     UtilString.NZLeft(Me.KdKeyElement3, 5) & KDKEY_TRENNZEICHEN &
                     UtilString.NZLeft(Me.KdKeyElement4, 5) & KDKEY_TRENNZEICHEN &
                     UtilString.NZLeft(Me.KdKeyElement5, 5)
            Vorgaben.VorgabeStr.SaveVorgabewert("EvrovanRegService_KdKey", keyStr)

        End Sub

    End Class

#End Region
#Region "Public Class RegKunde"
    ''' <summary>
    ''' Customer record decrypted from a setting: customer number, name and number of licensed
    ''' workstations, plus the separately stored five-part key.
    ''' </summary>
    Public Class RegKunde
        Private Const TRENNZEICHEN = "|"

        Public Property KdNr As Integer
        Public Property KdName As String
        Public Property Arbeitsplätze As Integer
        Public Property KdKey As KdKey


        Public Sub New()

        End Sub

        ''' <summary>
        ''' The decrypted text must hold at least three "|"-separated fields in the order KdNr,
        ''' KdName, Arbeitsplätze; a text such as "12|X|3" gives KdNr 12 and 3 workstations. With
        ''' fewer fields, or when the key or customer number is empty, nothing is set and
        ''' Arbeitsplätze stays 0.
        ''' </summary>
        Public Sub LoadKdStream(nRegKey As String, nVorgabeKdNr As Integer)
            Dim plain As String
            Dim RegCrypt As RegCrypt
            Dim arrs As String()

            If UtilString.IsStringLeer(nRegKey) OrElse UtilString.IsStringLeer(nVorgabeKdNr) Then Exit Sub

            plain = Vorgaben.VorgabeStr.GetVorgabewert("EvrovanRegService_KdStream")
            RegCrypt = New RegCrypt(nRegKey, nVorgabeKdNr)
            ' The stored setting text is turned back into cipher bytes with the system default
            ' encoding, so it must have been written with that same encoding for decryption to
            ' succeed.
            plain = RegCrypt.Decrypt(System.Text.Encoding.[Default].GetBytes(plain))
            arrs = UtilString.NZ(plain).Split(TRENNZEICHEN)
            If arrs IsNot Nothing AndAlso arrs.Count >= 3 Then
                Me.KdNr = UtilInt.NZ(arrs(0))
                Me.KdName = UtilString.NZ(arrs(1))
                Me.Arbeitsplätze = UtilInt.NZ(arrs(2))
            End If
        End Sub

        ''' <summary>
        ''' Always replaces KdKey with a fresh instance, so a stored key that does not split into
        ''' five parts leaves all five elements Nothing.
        ''' </summary>
        Public Sub LoadKdKey()
            Me.KdKey = New KdKey()
            Me.KdKey.LoadKeyElemente()
        End Sub

    End Class

#End Region
#Region "Public Class RegKundenModul"
    ''' <summary>
    ''' One licensed module. KdModulStream is the encrypted text exactly as stored in
    ''' System_Module.ModulInformation, and the other properties are filled only by
    ''' LoadKdModulStream.
    ''' </summary>
    Public Class RegKundenModul
        Private Const TRENNZEICHEN = "|"
        ''' <summary>
        ''' Display text shared by both display methods for an expiry date or trial length that
        ''' means no limit.
        ''' </summary>
        Public Const UNBEGRENZT = "<unbegrenzt>"

        Public Property Id As Integer
        Public Property Kdnr As Integer
        Public Property ModulNr As Integer
        Public Property ModulBezeichnung As String
        Public Property Ablaufdatum As Date
        Public Property Ergänzung As String
        Public Property Ablauftage As Integer
        Public Property KdModulStream As String

        Public Sub New()

        End Sub

        Public Sub New(nKdModulStream As String)
            Me.KdModulStream = nKdModulStream
        End Sub

        ''' <summary>
        ''' Inserts the still-encrypted stream unchanged as a new System_Module row and reports True
        ''' without checking the result of Execute.
        ''' </summary>
        Public Function Anlegen() As Boolean
            Dim sqlAction As SqlShortInsert

            sqlAction = New SqlShortInsert("System_Module")
            sqlAction.AddFeldWithValue("ModulInformation", UtilString.NZ(Me.KdModulStream))
            sqlAction.Execute()

            Return True
        End Function

        ''' <summary>
        ''' Decrypts KdModulStream and fills the fields only when there are at least six
        ''' "|"-separated parts in the order customer number, module number, name, expiry date,
        ''' addition, trial days. Shorter or empty input leaves every field unchanged.
        ''' </summary>
        Public Sub LoadKdModulStream(nRegKey As String, nVorgabeKdNr As Integer)
            Dim plain As String
            Dim RegCrypt As RegCrypt
            Dim arrs As String()

            If UtilString.IsStringLeer(Me.KdModulStream) OrElse
               UtilString.IsStringLeer(nRegKey) OrElse
               UtilString.IsStringLeer(nVorgabeKdNr) Then Exit Sub

            RegCrypt = New RegCrypt(nRegKey, nVorgabeKdNr)
            plain = RegCrypt.Decrypt(System.Text.Encoding.[Default].GetBytes(Me.KdModulStream))
            arrs = UtilString.NZ(plain).Split(TRENNZEICHEN)
            If arrs IsNot Nothing AndAlso arrs.Count >= 6 Then
                Me.Kdnr = UtilInt.NZ(arrs(0))
                Me.ModulNr = UtilInt.NZ(arrs(1))
                Me.ModulBezeichnung = UtilString.NZ(arrs(2))
                ' An expiry date that cannot be read falls back to the date passed to UtilDate.NZ,
                ' which GetAblaufDatumAnzeigeString shows as unlimited and which
                ' KundenModulFreigeschalten also lets pass because it is far in the future.
                Me.Ablaufdatum = UtilDate.NZ(arrs(3), #12/31/2999#)
                Me.Ergänzung = UtilString.NZ(arrs(4))
                Me.Ablauftage = UtilInt.NZ(arrs(5))
            End If
        End Sub

        ''' <summary>
        ''' Both sentinel dates mean no expiry and are shown as UNBEGRENZT; any other date is shown
        ''' in the short date format of the current culture.
        ''' </summary>
        Public Function GetAblaufDatumAnzeigeString() As String
            Dim anzeigeText As String
            Dim vergleichsDatum As Date

            vergleichsDatum = #12/31/2999#
            If Me.Ablaufdatum = #12/31/1899# OrElse Me.Ablaufdatum = vergleichsDatum Then
                anzeigeText = UNBEGRENZT
            Else
                anzeigeText = Me.Ablaufdatum.ToShortDateString
            End If

            Return anzeigeText
        End Function

        ''' <summary>
        ''' Zero trial days means no trial limit; any other value is converted implicitly to its
        ''' decimal text.
        ''' </summary>
        Public Function GetAblaufTageAnzeigeString() As String
            Dim anzeigeText As String

            If Me.Ablauftage = 0 Then
                anzeigeText = UNBEGRENZT
            Else
                anzeigeText = Me.Ablauftage
            End If

            Return anzeigeText
        End Function
    End Class

#End Region
#Region "Public Class RegKundenModulProvider"
    ''' <summary>
    ''' Lists the modules stored for this installation and builds a display table from them; the
    ''' registration key and customer number given here are used to decrypt every row.
    ''' </summary>
    Public Class RegKundenModulProvider
        Private m_RegKey As String
        Private m_VorgabeKdNr As Integer

        Public Sub New(nRegKey As String, nVorgabeKdNr As Integer)
            Me.m_RegKey = nRegKey
            Me.m_VorgabeKdNr = nVorgabeKdNr
        End Sub

#Region "Provider Classes"
        ''' <summary>
        ''' One row of System_ModuleDatum, meaning the module was used on that day; a trial module
        ''' consumes one day per distinct calendar day that has a row.
        ''' </summary>
        Private Class RegKundenModulDatum
            Public Property ModulNr As Integer
            Public Property Datum As Date

            Public Sub New(nModul As Integer, nDatum As Date)
                Me.ModulNr = nModul
                Me.Datum = nDatum
            End Sub

            Public Sub Anlegen()
                Dim sqlAction As SqlShortInsert

                sqlAction = New SqlShortInsert("System_ModuleDatum")
                sqlAction.AddFeldWithValue("ModulNr", UtilInt.NZ(Me.ModulNr))
                sqlAction.AddFeldWithValue("Datum", UtilDate.NZ(Me.Datum))
                sqlAction.Execute()

            End Sub
        End Class

        Public Class RegKundenModulDatumProvider
            ''' <summary>
            ''' The stored checksum, read with default 0, must equal the value computed from
            ''' System_ModuleDatum. Only IsTagÜbrig writes a new checksum after its own insert, so
            ''' any other change to the day table makes this fail.
            ''' </summary>
            Public Shared Function IsCheckSummeKorrekt() As Boolean
                If Vorgaben.VorgabeInt.GetVorgabewert("RegCheckSumme", 0) = GetCheckSumme() Then
                    Return True
                Else
                    Return False
                End If
            End Function

            ''' <summary>
            ''' Counts the days of use other than today against nMaxTage. Example: with 30 trial
            ''' days and 29 earlier days, 30 &gt; 29, so today is allowed and recorded; on the next
            ''' day the earlier count is 30 and the result is False.
            ''' </summary>
            Public Shared Function IsTagÜbrig(nModul As Integer, nMaxTage As Integer) As Boolean
                Dim anzThisDay As Integer
                Dim countModDatum As Integer
                Dim regPrv As RegKundenModulDatum

                ' Dates are compared as day texts in SQL Server style 104 (dd.mm.yyyy), so any
                ' time of day within one date counts as the same day. A NULL Datum is replaced by
                ' a fixed value and so counts as an earlier day.
                countModDatum = UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM System_ModuleDatum WHERE CONVERT(nvarchar(10), isnull(Datum, '1899-12-31T23:59:59'), 104)<>CONVERT(VARCHAR(10), GETDATE(), 104) AND ModulNr=" & nModul))
                If nMaxTage > countModDatum Then
                    anzThisDay = UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM System_ModuleDatum WHERE CONVERT(nvarchar(10), isnull(Datum, '1899-12-31T23:59:59'), 104)=CONVERT(VARCHAR(10), GETDATE(), 104) AND ModulNr=" & nModul))
                    ' Only the first check of a day inserts a row, so repeated checks on the same
                    ' day use up no further trial days; the checksum is recomputed right after the
                    ' insert so IsCheckSummeKorrekt keeps matching.
                    If anzThisDay <= 0 Then
                        regPrv = New RegKundenModulDatum(nModul, Date.Today)
                        regPrv.Anlegen()
                        CheckSummeBerechnenUndEintragen()
                    End If


                    Return True
                Else
                    Return False
                End If

            End Function

            ''' <summary>
            ''' Remaining trial days are nMaxTage minus the earlier days, with today not yet
            ''' subtracted. Example: 30 trial days and 12 earlier days give 18, and 35 earlier days
            ''' give 0 because of the lower bound.
            ''' </summary>
            Public Shared Function GetAnzahlTageÜbrig(nModul As Integer, nMaxTage As Integer) As Integer
                Dim countModDatum As Integer
                Dim anzahlTage As Integer

                countModDatum = UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM System_ModuleDatum WHERE CONVERT(nvarchar(10), isnull(Datum, '1899-12-31T23:59:59'), 104)<>CONVERT(VARCHAR(10), GETDATE(), 104) AND ModulNr=" & nModul))
                anzahlTage = nMaxTage - countModDatum
                If anzahlTage < 0 Then anzahlTage = 0

                Return anzahlTage
            End Function

            Private Shared Sub CheckSummeBerechnenUndEintragen()

                Vorgaben.VorgabeInt.SaveVorgabewert("RegCheckSumme", GetCheckSumme())

            End Sub

            ''' <summary>
            ''' Adds every ModulNr to every day written as an eight-digit yyyymmdd number minus
            ''' 20000000. A row for module 3 whose day number is N adds 3 + (N − 20000000), so
            ''' deleting, adding or changing a row changes the total.
            ''' </summary>
            Private Shared Function GetCheckSumme() As Integer

                Return UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT SUM(ModulNr) + SUM( CAST(CONVERT(varchar, isnull(Datum, GETDATE()), 112) AS INT) - 20000000) As CheckSumme FROM System_ModuleDatum"))

            End Function

        End Class
#End Region
#Region "Provider Methods"
        ''' <summary>
        ''' Decrypts each System_Module row into a RegKundenModul; a row that fails to decrypt into
        ''' six fields still appears in the list, with ModulNr 0 and empty fields. An empty table
        ''' gives an empty list.
        ''' </summary>
        Public Function GetKundenModule() As List(Of RegKundenModul)
            Dim dtb As DataTable
            Dim regModul As RegKundenModul
            Dim list As List(Of RegKundenModul) = New List(Of RegKundenModul)

            dtb = DbConnect.SqlConnector.GetData("SELECT [ID], [ModulInformation] FROM [System_Module]")
            If dtb IsNot Nothing AndAlso dtb.Rows.Count > 0 Then

                For Each dr As DataRow In dtb.Rows

                    regModul = New RegKundenModul()
                    regModul.Id = UtilInt.NZ(dr("ID"))
                    regModul.KdModulStream = UtilString.NZ(dr("ModulInformation"))
                    regModul.LoadKdModulStream(Me.m_RegKey, Me.m_VorgabeKdNr)
                    list.Add(regModul)

                Next

            End If

            Return list
        End Function

        ''' <summary>
        ''' Builds a table with one row per stored module for display; all columns are text, and
        ''' Resttage is computed from the recorded days of use of the module.
        ''' </summary>
        Public Function GetModuleView() As DataTable
            Dim dtb As DataTable
            Dim dre As DataRow
            Dim lstModule As List(Of RegKundenModul)

            dtb = New DataTable()
            dtb.Columns.Add("Modul")
            dtb.Columns.Add("Ablaufdatum")
            dtb.Columns.Add("Ablauftage")
            dtb.Columns.Add("Resttage")
            dtb.Columns.Add("Ergänzung")

            lstModule = GetKundenModule()
            For Each regModule As RegKundenModul In lstModule
                dre = dtb.NewRow
                dre("Modul") = regModule.ModulBezeichnung
                dre("Ablaufdatum") = regModule.GetAblaufDatumAnzeigeString
                dre("Ablauftage") = regModule.GetAblaufTageAnzeigeString
                dre("Resttage") = RegKundenModulDatumProvider.GetAnzahlTageÜbrig(regModule.ModulNr, regModule.Ablauftage)
                dre("Ergänzung") = regModule.Ergänzung
                dtb.Rows.Add(dre)
            Next

            Return dtb
        End Function
#End Region
    End Class

#End Region
#Region "Private Class RegCrypt"
    ''' <summary>
    ''' Decrypts the stored customer and module records. The key is the registration key encoded
    ''' with the system default encoding, so that string must encode to a length TripleDES accepts,
    ''' and the fixed IV must match the one used to encrypt.
    ''' </summary>
    Private Class RegCrypt
        Private m_RegKey As String
        Private m_KdNr As Integer

        Private key() As Byte = New Byte(23) {}
        Private iv() As Byte = {&H41, &H6E, &H44, &H1A, &H45, &HB2, &HC8, &HDB}

        Public Sub New(nRegKey As String, nKdNr As Integer)
            Me.m_RegKey = nRegKey
            Me.m_KdNr = nKdNr

            LoadRegistrationKey()
        End Sub

        ''' <summary>
        ''' Replaces the 24-byte array from the field initializer with the encoded registration key,
        ''' so the key length is set only by the registration key.
        ''' </summary>
        Private Sub LoadRegistrationKey()
            Me.key = System.Text.Encoding.[Default].GetBytes(m_RegKey)
        End Sub

        ''' <summary>
        ''' Writes all cipher bytes through a decrypting CryptoStream into memory, and
        ''' FlushFinalBlock processes the last block and removes the padding. The plain bytes are
        ''' then read back from the start and decoded as UTF-8.
        ''' </summary>
        Public Function Decrypt(ByVal inputInBytes() As Byte) As String
            Dim utf8 As New System.Text.UTF8Encoding
            Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            Dim decryptor As System.Security.Cryptography.ICryptoTransform = tdes.CreateDecryptor(key, iv)

            Dim plainTextStream As New System.IO.MemoryStream
            Dim decryptStream As New System.Security.Cryptography.CryptoStream(plainTextStream,
                              decryptor, System.Security.Cryptography.CryptoStreamMode.Write)
            decryptStream.Write(inputInBytes, 0, inputInBytes.Length)
            decryptStream.FlushFinalBlock()
            plainTextStream.Position = 0
            ' The array is sized Length − 1 because VB gives the upper bound, so an empty result
            ' yields a zero-length array and an empty string.
            Dim decryptBytes(CInt(plainTextStream.Length - 1)) As Byte
            plainTextStream.Read(decryptBytes, 0, CInt(plainTextStream.Length))
            decryptStream.Close()
            Dim utf16 As New System.Text.UTF8Encoding

            Return utf16.GetString(decryptBytes)

        End Function
    End Class

#End Region
#Region "Public Class RegModuleUsersLogProvider"
    ''' <summary>
    ''' Keeps this workstation's seat alive: a timer repeatedly makes sure that an open transaction
    ''' holds a lock on the workstation's row in System_ModuleUsersLog, and queries on
    ''' sys.dm_tran_locks treat only users whose transaction still holds such a lock as logged in.
    ''' </summary>
    Public Class RegModuleUsersLogProvider
        ''' <summary>
        ''' The timer exists only while registration runs; IsArbeitsplatzRegistrierungGestartet uses
        ''' Nothing here to mean stopped.
        ''' </summary>
        Private m_RegArbeitsplatzTimer As Timer
        ''' <summary>
        ''' Open transaction whose row lock represents this workstation's seat; committing it in
        ''' UserAusloggen releases the lock and so frees the seat.
        ''' </summary>
        Private m_LogTransaction As SqlClient.SqlTransaction


        Public Sub New()

        End Sub

        ''' <summary>
        ''' Starting twice does nothing, so callers can invoke this before every module check. The
        ''' first tick comes after the timer's default interval, and the handler then sets the
        ''' interval for later ticks.
        ''' </summary>
        Public Sub ArbeitsplatzRegistrierungStarten()
            If IsArbeitsplatzRegistrierungGestartet() Then
                Exit Sub
            End If

            m_RegArbeitsplatzTimer = New Timer()
            AddHandler m_RegArbeitsplatzTimer.Tick, AddressOf m_RegArbeitsplatzTimer_Tick
            m_RegArbeitsplatzTimer.Start()
        End Sub

        ''' <summary>
        ''' Stops the timer, then commits the lock-holding transaction; after this, lock-based
        ''' queries no longer count this workstation.
        ''' </summary>
        Public Sub ArbeitsplatzRegistrierungStoppen()
            If Me.m_RegArbeitsplatzTimer IsNot Nothing Then
                Me.m_RegArbeitsplatzTimer.Stop()
                m_RegArbeitsplatzTimer = Nothing
            End If

            UserAusloggen()

        End Sub

        Public Function IsArbeitsplatzRegistrierungGestartet() As Boolean

            If m_RegArbeitsplatzTimer IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Function

        Private Sub m_RegArbeitsplatzTimer_Tick(sender As Object, e As EventArgs)
            ' Interval is in milliseconds, so after the first tick the login check repeats every
            ' 60 seconds and renews a seat whose lock has gone.
            m_RegArbeitsplatzTimer.Interval = 60000
            UserEinloggen()

        End Sub

        ''' <summary>
        ''' Workstations are identified by the SQL computer ID, cut with NZLeft to 50 characters and
        ''' with single quotes doubled for the SQL literal, the same form AnlegenUsersLog stores.
        ''' </summary>
        Private Function ExistsUserLog() As Boolean
            Dim anz As Long

            anz = DbConnect.SqlConnector.DCount("ID", "System_ModuleUsersLog", "RechnerID='" & Replace(UtilString.NZLeft(DbConnect.SqlConnector.GetSqlComputerId, 50), "'", "''") & "'")
            If anz > 0 Then
                Return True
            Else
                Return False
            End If

        End Function

        Private Sub AnlegenUsersLog()
            Dim sqlAction As SqlShortInsert

            sqlAction = New SqlShortInsert("System_ModuleUsersLog")
            sqlAction.AddFeldWithValue("RechnerID", UtilString.NZLeft(DbConnect.SqlConnector.GetSqlComputerId, 50))
            sqlAction.Execute()

        End Sub

        Private Function GetUserLogID(nRechnerID As String) As Integer
            Dim logID As Integer

            logID = DbConnect.SqlConnector.DLookUp("ID", "System_ModuleUsersLog", "RechnerID='" & Replace(UtilString.NZLeft(DbConnect.SqlConnector.GetSqlComputerId, 50), "'", "''") & "'")
            Return logID

        End Function

        ''' <summary>
        ''' The transaction name is at most the last 32 characters of the computer ID, because SQL
        ''' Server accepts transaction names of at most 32 characters; RegModulUserEintragen finds
        ''' the transaction by this name.
        ''' </summary>
        Private Function GetTransactionName() As String

            Return UtilString.Right(DbConnect.SqlConnector.GetSqlComputerId, 32)

        End Function

        ''' <summary>
        ''' True when a System_ModuleUsers row for this workstation has a TransactionID that
        ''' currently owns a KEY lock on System_ModuleUsersLog, meaning its lock is still held.
        ''' </summary>
        Private Function IsUserEingeloggt() As Boolean
            Dim rechnerId As String
            Dim cntUsers As Integer

            rechnerId = UtilString.NZLeft(DbConnect.SqlConnector.GetSqlComputerId, 50)
            cntUsers = UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) As Anzahl FROM System_ModuleUsers As ms WHERE EXISTS( " &
            " SELECT t.request_owner_id " &
            " FROM sys.dm_tran_locks t  " &
            " LEFT JOIN sys.partitions p ON p.hobt_id = t.resource_associated_entity_id  " &
            " LEFT JOIN sys.tables b ON b.object_id = p.object_id " &
            " WHERE t.resource_type = 'KEY' AND b.name='System_ModuleUsersLog' AND t.request_owner_id=ms.TransactionID) " &
            " AND RechnerId='" & Replace(rechnerId, "'", "''") & "' "))
            If cntUsers > 0 Then
                Return True
            Else
                Return False
            End If

        End Function

        ''' <summary>
        ''' Counts only live sessions on other workstations, because this workstation's own row is
        ''' excluded; KundenArbeitsplatzFrei compares this count with the licensed seats.
        ''' </summary>
        Public Function GetAnzahlUserEingeloggt() As Integer
            Dim rechnerId As String
            Dim cntUsers As Integer

            rechnerId = UtilString.NZLeft(DbConnect.SqlConnector.GetSqlComputerId, 50)
            cntUsers = UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) As Anzahl FROM System_ModuleUsers As ms WHERE EXISTS( " &
            " SELECT t.request_owner_id " &
            " FROM sys.dm_tran_locks t  " &
            " LEFT JOIN sys.partitions p ON p.hobt_id = t.resource_associated_entity_id  " &
            " LEFT JOIN sys.tables b ON b.object_id = p.object_id " &
            " WHERE t.resource_type = 'KEY' AND b.name='System_ModuleUsersLog' AND t.request_owner_id=ms.TransactionID) " &
            " AND RechnerId<>'" & Replace(rechnerId, "'", "''") & "'"))

            Return cntUsers

        End Function

        ''' <summary>
        ''' Lists every live session, this workstation included, as one "Benutzer: … Arbeitsplatz:
        ''' …" line each; this text is used in the message shown when all seats are taken.
        ''' </summary>
        Public Function GetEingeloggteUserText() As String
            Dim textEingeloggePs As String
            Dim dtb As DataTable

            dtb = DbConnect.SqlConnector.GetData("SELECT Computername, Benutzer FROM System_ModuleUsers As ms WHERE EXISTS( " &
                " SELECT t.request_owner_id " &
                " FROM sys.dm_tran_locks t  " &
                " LEFT JOIN sys.partitions p ON p.hobt_id = t.resource_associated_entity_id  " &
                " LEFT JOIN sys.tables b ON b.object_id = p.object_id " &
                " WHERE t.resource_type = 'KEY' AND b.name='System_ModuleUsersLog' AND t.request_owner_id=ms.TransactionID) ")

            textEingeloggePs = ""
            For Each dr As DataRow In dtb.Rows
                textEingeloggePs &= "Benutzer: " & UtilString.NZ(dr("Benutzer")) & "  Arbeitsplatz: " & UtilString.NZ(dr("Computername")) & vbNewLine
            Next

            Return textEingeloggePs

        End Function

        ''' <summary>
        ''' Same live-session filter as GetEingeloggteUserText, returned as a table with user,
        ''' computer and login time.
        ''' </summary>
        Public Function GetEingeloggteUserView() As DataTable
            Dim dtb As DataTable

            dtb = DbConnect.SqlConnector.GetData("SELECT Benutzer, Computername, Datum FROM System_ModuleUsers As ms WHERE EXISTS( " &
                " SELECT t.request_owner_id " &
                " FROM sys.dm_tran_locks t  " &
                " LEFT JOIN sys.partitions p ON p.hobt_id = t.resource_associated_entity_id  " &
                " LEFT JOIN sys.tables b ON b.object_id = p.object_id " &
                " WHERE t.resource_type = 'KEY' AND b.name='System_ModuleUsersLog' AND t.request_owner_id=ms.TransactionID) ")

            Return dtb
        End Function

        ''' <summary>
        ''' Steps must stay in order: make sure the log row exists, open a named transaction on a
        ''' new connection, lock the row with ROWLOCK and HOLDLOCK so the lock lasts until the
        ''' transaction ends, then record the user with that transaction's ID.
        ''' </summary>
        Private Function UserEinloggen() As Boolean

            Try
                Debug.Print("RegModuleUsersLogProvider.UserEinloggen()")
                ' When the lock from an earlier tick is still held, this returns before a second
                ' transaction is opened.
                If IsUserEingeloggt() Then
                    Return True
                End If

                If ExistsUserLog() = False Then
                    AnlegenUsersLog()
                End If
                Dim ID As Integer
                ID = GetUserLogID(UtilString.NZLeft(DbConnect.SqlConnector.GetSqlComputerId, 50))

                Dim con As SqlClient.SqlConnection
                Dim cmd As SqlClient.SqlCommand
                Dim dtTransactionName As String

                con = DbConnect.SqlConnector.GetSqlConNeu
                cmd = New SqlClient.SqlCommand
                dtTransactionName = GetTransactionName()
                m_LogTransaction = con.BeginTransaction(dtTransactionName)

                cmd.Connection = con
                cmd.Transaction = m_LogTransaction
                ' Running the SELECT inside the transaction takes the key lock on the row; this
                ' lock is what the sys.dm_tran_locks queries look for.
                cmd.CommandText = "SELECT ID, RechnerID FROM System_ModuleUsersLog WITH (ROWLOCK, HOLDLOCK) WHERE ID=" & ID
                cmd.ExecuteNonQuery()

                con = DbConnect.SqlConnector.GetSqlConNeu
                Dim logUsr As New RegModuleUsersProvider()
                ' The user row is written after the lock exists, so RegModulUserEintragen can find
                ' the active transaction by its name and store its ID.
                logUsr.RegModulUserEintragen(dtTransactionName)

            Catch ex As Exception
                Throw ex
            End Try

            Return True

        End Function

        Private Function UserAusloggen() As Boolean

            If m_LogTransaction IsNot Nothing Then
                ' Commit ends the transaction that held the row lock; with no transaction open
                ' this just returns True.
                m_LogTransaction.Commit()
                m_LogTransaction = Nothing
            End If

            Return True

        End Function

    End Class
#End Region
#Region "Private Class RegModuleUsersProvider"
    ''' <summary>
    ''' Writes the System_ModuleUsers row that links the current user and computer to the
    ''' lock-holding transaction.
    ''' </summary>
    Private Class RegModuleUsersProvider

        Public Sub New()

        End Sub


        ''' <summary>
        ''' Deletes users whose transaction no longer holds a lock on System_ModuleUsersLog, for
        ''' example after the program ended without logging out, so stale rows do not pile up.
        ''' </summary>
        Private Sub CheckModulUsers()

            DbConnect.SqlConnector.RunSql(" DELETE FROM System_ModuleUsers WHERE NOT EXISTS( " &
                 " SELECT t.request_owner_id " &
                 " FROM sys.dm_tran_locks t  " &
                 " LEFT JOIN sys.partitions p ON p.hobt_id = t.resource_associated_entity_id  " &
                 " LEFT JOIN sys.tables b ON b.object_id = p.object_id " &
                 " WHERE t.resource_type = 'KEY' AND b.name='System_ModuleUsersLog' AND t.request_owner_id=System_ModuleUsers.TransactionID) ")

        End Sub


        ''' <summary>
        ''' Cleans up stale rows first, then inserts the current user; TransactionID comes from
        ''' sys.dm_tran_active_transactions by the transaction name that UserEinloggen has just
        ''' used.
        ''' </summary>
        Public Function RegModulUserEintragen(nTransactionName As String) As Boolean
            Dim usrLogMd As RegModuleUser

            Try

                CheckModulUsers()

                usrLogMd = New RegModuleUser()
                usrLogMd.Computername = UtilSystem.GetComputerName()
                usrLogMd.Benutzer = ZugriffRecht.GetCurrentUserName()
                usrLogMd.RechnerId = DbConnect.SqlConnector.GetSqlComputerId()
                usrLogMd.Datum = Date.Now
                usrLogMd.TransactionID = DbConnect.SqlConnector.GetOneValue("SELECT transaction_id FROM sys.dm_tran_active_transactions WHERE name='" & Replace(nTransactionName, "'", "''") & "'")

                usrLogMd.Anlegen()

            Catch ex As Exception
                Throw ex
            End Try

            Return True
        End Function

    End Class
#End Region
#Region "Private Class RegModuleUser"
    ''' <summary>
    ''' Insert-only row object for System_ModuleUsers; the text fields are cut with NZLeft to 50
    ''' characters on insert.
    ''' </summary>
    Private Class RegModuleUser

        Public Sub New()

        End Sub

        Public Sub Anlegen()
            Dim sqlAction As SqlShortInsert

            sqlAction = New SqlShortInsert("System_ModuleUsers")
            sqlAction.AddFeldWithValue("Computername", UtilString.NZLeft(Me.Computername, 50))
            sqlAction.AddFeldWithValue("Benutzer", UtilString.NZLeft(Me.Benutzer, 50))
            sqlAction.AddFeldWithValue("RechnerId", UtilString.NZLeft(Me.RechnerId, 50))
            sqlAction.AddFeldWithValue("Datum", UtilDate.NZ(Me.Datum))
            sqlAction.AddFeldWithValue("TransactionID", Me.TransactionID)

            sqlAction.Execute()
        End Sub

#Region "Properties"
        Public Property Computername As String
        Public Property Benutzer As String
        Public Property RechnerId As String
        Public Property Datum As Date
        Public Property TransactionID As Long

#End Region
    End Class
#End Region
#Region "Registrierung Interface"
    ''' <summary>
    ''' Loads the decrypted customer record and the five-part key from settings; when the
    ''' registration key or customer number is empty, the customer fields keep their defaults.
    ''' </summary>
    Public Function GetKundenInformation() As RegKunde
        Dim regKunde As RegKunde

        regKunde = New RegKunde()
        regKunde.LoadKdStream(GetRegKey(), GetVorgabeKdNr())
        regKunde.LoadKdKey()

        Return regKunde
    End Function

    Public Function KundenModulFreigeschalten(nModul As Registrierung.Modul) As Boolean
        Return KundenModulFreigeschalten(nModul, True)
    End Function

    ''' <summary>
    ''' The first stored module with a matching number decides the result. Modules with trial days
    ''' are checked by checksum and days of use, the others by expiry date. The no-limit date and
    ''' any date from today onward pass.
    ''' </summary>
    Public Function KundenModulFreigeschalten(nModul As Registrierung.Modul, nMeldungAusgeben As Boolean) As Boolean
        Dim dbProvider As RegKundenModulProvider
        Dim lstModule As List(Of RegKundenModul)

        ' In this program mode every module is allowed at once, without seat checks and without
        ' starting workstation registration.
        If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetAndMSAccess Then
            Return True
        End If

        ' The seat check runs before registration starts, so a workstation is not registered when
        ' all licensed seats are already taken.
        If KundenArbeitsplatzFrei(nMeldungAusgeben) = False Then
            Return False
        End If
        App.ArbeitsplatzRegistrierung.ArbeitsplatzRegistrierungStarten()
        dbProvider = New RegKundenModulProvider(GetRegKey(), GetVorgabeKdNr())
        lstModule = dbProvider.GetKundenModule()
        For Each kndModul As RegKundenModul In lstModule

            If kndModul.ModulNr = nModul Then

                ' Trial days override the expiry date: when Ablauftage is above 0, Ablaufdatum is
                ' not looked at.
                If kndModul.Ablauftage > 0 Then
                    If RegKundenModulProvider.RegKundenModulDatumProvider.IsCheckSummeKorrekt() Then
                        ' IsTagÜbrig also records today as a day of use when it allows access, so
                        ' simply checking a trial module uses up the day.
                        If RegKundenModulProvider.RegKundenModulDatumProvider.IsTagÜbrig(nModul, kndModul.Ablauftage) Then
                            Return True
                        Else
                            If nMeldungAusgeben Then
                                frmRegistrierungMeldung.ShowMeldung("Für das Modul '" & kndModul.ModulBezeichnung & "' sind die " & kndModul.Ablauftage & " Testtage abgelaufen.")
                            End If
                            Return False
                        End If
                    Else
                        If nMeldungAusgeben Then
                            frmRegistrierungMeldung.ShowMeldung("Registrierung wurde manipuliert." & vbNewLine &
                                                                "Bitte melden Sie sich beim Quatero Supportteam.")
                        End If
                        Return False

                    End If
                ElseIf kndModul.Ablaufdatum = #12/31/1899# OrElse kndModul.Ablaufdatum >= Date.Today Then
                    Return True
                Else
                    If nMeldungAusgeben Then
                        frmRegistrierungMeldung.ShowMeldung("Registrierung für das Modul '" & kndModul.ModulBezeichnung & "' ist am " & kndModul.Ablaufdatum.ToShortDateString & " abgelaufen.")
                    End If
                    Return False
                End If


            End If

        Next

        ' Reached only when no stored module has this number; with messages turned off the caller
        ' just gets False.
        If nMeldungAusgeben Then
            frmRegistrierungMeldung.ShowMeldung("Es existiert keine Registrierung für das Modul '" & nModul.ToString & "'." & vbNewLine & "Fordern Sie eine kostenlose Demoregistrierung an.")
        End If

        Return False
    End Function

    ''' <summary>
    ''' Needs App.ArbeitsplatzRegistrierung to be set, otherwise it returns False. Example: 3
    ''' licensed seats and 2 other live workstations give 3 &gt; 2, so True; with 3 others it is
    ''' False. Without a readable customer record Arbeitsplätze is 0, and the result is always
    ''' False.
    ''' </summary>
    Public Function KundenArbeitsplatzFrei(nMeldungAusgeben As Boolean) As Boolean
        Dim regKunde As RegKunde

        If App.ArbeitsplatzRegistrierung Is Nothing Then Return False

        regKunde = GetKundenInformation()
        If regKunde.Arbeitsplätze > App.ArbeitsplatzRegistrierung.GetAnzahlUserEingeloggt Then
            Return True
        Else
            If nMeldungAusgeben Then
                frmRegistrierungMeldung.ShowMeldung("Es sind alle Arbeitsplätze von den verfügbaren  " & regKunde.Arbeitsplätze & "  belegt." & vbNewLine & vbNewLine &
                                                    "Angemeldet:" & vbNewLine & App.ArbeitsplatzRegistrierung.GetEingeloggteUserText() & vbNewLine &
                                                    "Sie müssen Ihre Registrierungslizenz erweitern oder einen Arbeitsplatz abmelden um sich an diesem Arbeitsplatz anmelden zu können.")
            End If
            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' The shared helpers create a throwaway instance and pass the call on; the one-argument forms
    ''' show messages.
    ''' </summary>
    Public Shared Function ModulFreigeschalten(nModul As Registrierung.Modul) As Boolean
        Dim regOnline As RegistrierungOnline

        regOnline = New RegistrierungOnline
        Return regOnline.KundenModulFreigeschalten(nModul)
    End Function

    Public Shared Function ModulFreigeschalten(nModul As Registrierung.Modul, nMeldungAusgeben As Boolean) As Boolean
        Dim regOnline As RegistrierungOnline

        regOnline = New RegistrierungOnline
        Return regOnline.KundenModulFreigeschalten(nModul, nMeldungAusgeben)
    End Function

    Public Shared Function ArbeitsplatzFrei(nMeldungAusgeben As Boolean) As Boolean
        Dim regOnline As RegistrierungOnline

        regOnline = New RegistrierungOnline
        Return regOnline.KundenArbeitsplatzFrei(nMeldungAusgeben)
    End Function

#Region "Konfigurationseinstellungen"
    Public Function GetVorgabeKdNr() As Integer

        Return Vorgaben.VorgabeInt.GetVorgabewert("EvrovanRegService_KdNr")

    End Function

    Public Function GetRegKey() As String

        Return Vorgaben.VorgabeStr.GetVorgabewert("EvrovanRegService_RegKey")

    End Function

    ''' <summary>
    ''' Always saves the new customer number; the second customer-number setting is overwritten only
    ''' while it holds 0, 99999 or 999999, and any other value there is kept.
    ''' </summary>
    Public Sub SetVorgabeKdNr(nKdNr As Integer)
        Dim evrovanKdNr As Integer

        Vorgaben.VorgabeInt.SaveVorgabewert("EvrovanRegService_KdNr", nKdNr)
        evrovanKdNr = Vorgaben.VorgabeInt.GetVorgabewert("EvrovanKundenNr", 0)

        If evrovanKdNr = 0 OrElse evrovanKdNr = 99999 OrElse evrovanKdNr = 999999 Then
            Vorgaben.VorgabeInt.SaveVorgabewert("EvrovanKundenNr", nKdNr)
        End If

    End Sub

#End Region


End Class
