' Writes a shopping-basket header and its position rows to SQL tables whose names are built from a
' prefix, and finds an earlier matching basket. The constructor builds two parameterized insert
' commands on the given connection. CreateWarenkorbFürVersenden then inserts the header, reads its
' new identity and puts it into the position command's WarenkorbID parameter. Each position
' property reads and writes a parameter of that command directly, and SavePosition stamps a
' running number and executes it. Callers therefore go constructor, header, then properties plus
' SavePosition per row. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Quatero.Basis.Interfaces

Public Class quateroWarenkorbPosition
    ''' <summary>
    ''' Holds the identity read after the header insert. The WarenkorbID property reads the command
    ''' parameter instead, so the two differ if that property is set directly.
    ''' </summary>
    Private intWarenkorbID As Integer
    ''' <summary>
    ''' Running number of positions in the current basket. CreateWarenkorbFürVersenden resets it to
    ''' 1 and SavePosition advances it.
    ''' </summary>
    Private intLfdNrInWarenkorb As Integer = 1
    ''' <summary>
    ''' Forms the table names "&lt;prefix&gt;_Kopf" and "&lt;prefix&gt;_Details" and the columns
    ''' "&lt;prefix&gt;ID" and "LfdNrIn&lt;prefix&gt;". For example, "Warenkorb" gives
    ''' Warenkorb_Kopf and WarenkorbID.
    ''' </summary>
    Private strTabellenNamePrefix As String = "Warenkorb"

    ''' <summary>
    ''' Shared by both insert commands and the identity query. It is never opened here, so it must
    ''' already be open before ExecuteNonQuery runs.
    ''' </summary>
    Private objCon As SqlClient.SqlConnection
    ''' <summary>
    ''' Built once in the constructor and reused for every position. Its parameter values persist
    ''' between executions.
    ''' </summary>
    Private objCmdInsertPos As New SqlCommand
    Private objCmdInsertKopf As New SqlCommand

    ''' <summary>
    ''' Inserts one header row with an empty SessionID, then reads the table's current identity. It
    ''' returns 1 whenever no exception occurs.
    ''' </summary>
    Public Function CreateWarenkorbFürVersenden(Herkunft As String, VorgangNr As String, SonstKey As String, VorgangStatus As Int32, Kommission As String) As Int16
        Dim objCmd As New SqlClient.SqlCommand
        Dim objDs As New DataSet
        Dim objDa As New SqlClient.SqlDataAdapter
        With objCmdInsertKopf.Parameters
            .Item("@SessionID").Value = ""
            .Item("@Herkunft").Value = Herkunft
            .Item("@VorgangNr").Value = VorgangNr
            .Item("@SonstKey").Value = SonstKey
            .Item("@VorgangStatus").Value = VorgangStatus
            .Item("@Kommission").Value = Kommission
        End With
        objCmdInsertKopf.ExecuteNonQuery()
        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        ' With the prefix "Warenkorb" this becomes SELECT IDENT_CURRENT('Warenkorb_Kopf') AS
        ' WarenkorbID. IDENT_CURRENT gives the last identity generated for that table in any
        ' session.
        objCmd.CommandText = "SELECT IDENT_CURRENT('" & strTabellenNamePrefix & "_Kopf') AS " & strTabellenNamePrefix & "ID"
        objDa.SelectCommand = objCmd
        objDa.Fill(objDs)
        ' IDENT_CURRENT yields a numeric value, which is converted implicitly to Integer here.
        intWarenkorbID = objDs.Tables(0).Rows(0).Item(strTabellenNamePrefix & "ID")
        ' Restarts numbering so the new basket's positions begin at 1.
        intLfdNrInWarenkorb = 1
        ' Stores the id in the @WarenkorbID parameter, so every later SavePosition links its row
        ' to this header.
        WarenkorbID = intWarenkorbID
        CreateWarenkorbFürVersenden = 1
    End Function
    ''' <summary>
    ''' Loads the header fields of the given basket and delegates to the overload below. It returns
    ''' 0 when no header row has that id.
    ''' </summary>
    Public Shared Function MöglicherWarenkorbVorgänger(WarenkorbID As Integer, objCon As SqlConnection) As Integer
        Dim objDs As DataSet = evrovanProjektauftrag.OpenDataset(objCon, "SELECT Herkunft, VorgangNr, EmpfängerHKZ FROM Warenkorb_Kopf WHERE WarenkorbID=" & WarenkorbID)
        If objDs.Tables(0).Rows.Count > 0 Then
            Dim obRow As DataRow = objDs.Tables(0).Rows(0)
            ' ToString turns a DBNull column into an empty string. The search then compares
            ' against empty values.
            Return MöglicherWarenkorbVorgänger(WarenkorbID, obRow("Herkunft").ToString, obRow("VorgangNr").ToString, obRow("EmpfängerHKZ").ToString, objCon)
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Looks for the newest basket with a lower id that has the same recipient HKZ, Herkunft and
    ''' VorgangNr. It also needs a received ('E') detail whose PosReferenznummer matches a chosen
    ''' detail of the given basket. It returns that basket's id, or 0.
    ''' </summary>
    Public Shared Function MöglicherWarenkorbVorgänger(WarenkorbID As Integer, Herkunft As String, VorgangNr As String, EmpfängerHKZ As String, objCon As SqlConnection) As Integer
        Dim sbSql As Text.StringBuilder = New Text.StringBuilder
        sbSql.Append("SELECT Warenkorb_Kopf.WarenkorbID")
        sbSql.Append(" FROM Warenkorb_Kopf")
        sbSql.Append(" INNER JOIN Warenkorb_Details ON Warenkorb_Kopf.WarenkorbID = Warenkorb_Details.WarenkorbID")
        sbSql.Append(" WHERE (Warenkorb_Details.Richtung='E')")
        sbSql.Append(" AND (Warenkorb_Kopf.WarenkorbID < " & WarenkorbID & ")")
        ' Doubling single quotes keeps each value inside its SQL literal. For example, A'B becomes
        ' 'A''B'.
        sbSql.Append(" AND (Warenkorb_Kopf.EmpfängerHKZ = '" & Replace(EmpfängerHKZ, "'", "''") & "')")
        sbSql.Append(" AND (Warenkorb_Kopf.Herkunft = '" & Replace(Herkunft, "'", "''") & "')")
        sbSql.Append(" AND (Warenkorb_Kopf.VorgangNr = '" & Replace(VorgangNr, "'", "''") & "')")
        sbSql.Append(" AND EXISTS (SELECT WarenkorbID")
        sbSql.Append(" FROM Warenkorb_Details AS Warenkorb_Details_1")
        ' Correlated subquery: the unaliased Warenkorb_Details is the outer joined row. Each
        ' received row of a candidate is therefore matched by reference number against rows of the
        ' given basket with gewaehlt set.
        sbSql.Append(" WHERE (" & WarenkorbID & "=WarenkorbID) AND (PosReferenznummer = Warenkorb_Details.PosReferenznummer) AND (gewaehlt <> 0))")
        ' A candidate with several matching rows appears several times. The descending order makes
        ' the first row the highest qualifying id.
        sbSql.Append(" ORDER BY WarenkorbID DESC")
        Dim objDs As DataSet = evrovanProjektauftrag.OpenDataset(objCon, sbSql.ToString)
        If objDs.Tables(0).Rows.Count > 0 Then
            ' The row value is converted implicitly to the Integer return type.
            Return objDs.Tables(0).Rows(0).Item("WarenkorbID")
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Writes the current parameter values as one detail row. Nothing is cleared afterward, so the
    ''' next position inherits every field the caller does not set again. Parameters the constructor
    ''' leaves without a value (for example SortID, HKZ, Menge) need setting before the first call.
    ''' </summary>
    Public Sub SavePosition()
        objCmdInsertPos.Parameters.Item("@LfdNrInWarenkorb").Value = intLfdNrInWarenkorb
        ' The number is assigned before the increment, so the first call writes 1 and the second
        ' writes 2.
        intLfdNrInWarenkorb += 1
        objCmdInsertPos.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Uses "Warenkorb" as the default table prefix.
    ''' </summary>
    Public Sub New(Con As SqlClient.SqlConnection)
        Me.New(Con, "Warenkorb")
    End Sub
    Public Sub New(Con As SqlClient.SqlConnection, TabellenNamePrefix As String)
        ' Must be set before the command texts below are built, because they concatenate it into
        ' table and column names.
        strTabellenNamePrefix = TabellenNamePrefix
        objCon = Con
        With objCmdInsertKopf
            .Connection = objCon
            .CommandType = CommandType.Text
            ' Header insert. Its values come only from the parameters filled in
            ' CreateWarenkorbFürVersenden.
            .CommandText = "INSERT INTO " & strTabellenNamePrefix & "_Kopf(SessionID,Herkunft,VorgangNr,SonstKey,VorgangStatus,Kommission) VALUES(@SessionID,@Herkunft,@VorgangNr,@SonstKey,@VorgangStatus,@Kommission)"
            With .Parameters
                ' The declared sizes bound each text field. For example, Herkunft and Richtung
                ' take one character.
                .Add("@SessionID", SqlDbType.VarChar, 50)
                .Add("@Herkunft", SqlDbType.VarChar, 1)
                .Add("@VorgangNr", SqlDbType.VarChar, 10)
                .Add("@SonstKey", SqlDbType.VarChar, 20)
                .Add("@VorgangStatus", SqlDbType.Int)
                .Add("@Kommission", SqlDbType.VarChar, 80)
            End With
        End With
        With objCmdInsertPos
            .Connection = objCon
            .CommandType = CommandType.Text
            ' Parameter names stay fixed while column names follow the prefix. @WarenkorbID fills
            ' "<prefix>ID" and @LfdNrInWarenkorb fills "LfdNrIn<prefix>". The VALUES order must
            ' match the column list.
            .CommandText = "INSERT INTO " & strTabellenNamePrefix & "_Details(" & strTabellenNamePrefix & "ID,LfdNrIn" & strTabellenNamePrefix & ",SortID,HStufe,FormatID,PosReferenznummer,UnterPosReferenznummer,Richtung,HKZ,BestellNummer,Eventual,Alternativ,Einheit,AnzeigeMenge,Menge,Langtext,Kurztext,MWST,HaendlerPositionsNr,HaendlerUnterPositionsNr,Hinweis,Fehlercode,Fehlertext,AngebotsPreis,NettoPreis,PreisBasis,ProzentZuAbschlag,waehlbar,gewaehlt,IsPaketAnfang,IsPaketEnde,IsPaketPos,OZ) VALUES(@WarenkorbID,@LfdNrInWarenkorb,@SortID,@HStufe,@FormatID,@PosReferenznummer,@UnterPosReferenznummer,@Richtung,@HKZ,@BestellNummer, @Eventual,@Alternativ,@Einheit,@AnzeigeMenge,@Menge,@Langtext,@Kurztext,@MWST,@HaendlerPositionsNr,@HaendlerUnterPositionsNr,@Hinweis,@Fehlercode,@Fehlertext,@AngebotsPreis,@NettoPreis,@PreisBasis,@ProzentZuAbschlag,@waehlbar,@gewaehlt,@IsPaketAnfang,@IsPaketEnde,@IsPaketPos,@OZ)"
            With .Parameters
                .Add("@WarenkorbID", SqlDbType.Int)
                .Add("@LfdNrInWarenkorb", SqlDbType.Int)
                .Add("@SortID", SqlDbType.VarChar, 15)
                .Add("@HStufe", SqlDbType.SmallInt)
                .Add("@FormatID", SqlDbType.SmallInt)
                .Add("@PosReferenznummer", SqlDbType.VarChar, 35)
                .Add("@UnterPosReferenznummer", SqlDbType.VarChar, 35)
                .Add("@Richtung", SqlDbType.VarChar, 1)
                .Add("@HKZ", SqlDbType.VarChar, 4)
                .Add("@BestellNummer", SqlDbType.VarChar, 20)
                .Add("@Eventual", SqlDbType.Bit)
                .Add("@Alternativ", SqlDbType.Bit)
                .Add("@Einheit", SqlDbType.VarChar, 4)
                .Add("@AnzeigeMenge", SqlDbType.Float)
                .Add("@Menge", SqlDbType.Float)
                .Add("@Langtext", SqlDbType.Text)
                .Add("@Kurztext", SqlDbType.Text)
                .Add("@MWST", SqlDbType.Float)
                .Add("@HaendlerPositionsNr", SqlDbType.VarChar, 50)
                .Add("@HaendlerUnterPositionsNr", SqlDbType.VarChar, 50)
                .Add("@Hinweis", SqlDbType.Text)
                .Add("@Fehlercode", SqlDbType.Int)
                .Add("@Fehlertext", SqlDbType.Text)
                .Add("@AngebotsPreis", SqlDbType.Float)
                .Add("@NettoPreis", SqlDbType.Float)
                .Add("@PreisBasis", SqlDbType.Float)
                .Add("@ProzentZuAbschlag", SqlDbType.Float)
                .Add("@waehlbar", SqlDbType.Bit)
                .Add("@gewaehlt", SqlDbType.Bit)
                .Add("@IsPaketAnfang", SqlDbType.Bit)
                .Add("@IsPaketEnde", SqlDbType.Bit)
                .Add("@IsPaketPos", SqlDbType.Bit)
                .Add("@OZ", SqlDbType.VarChar, 15)

                ' These names resolve to the class's properties, not the Parameters collection,
                ' because With only applies to dot-prefixed members. They pre-fill optional fields
                ' so a position can be saved without setting them.
                HändlerPositionsNr = ""
                HändlerUnterPositionsNr = ""
                Hinweis = ""
                Fehlercode = 0
                Fehlertext = ""
                NettoPreis = 0
                ProzentZuAbschlag = 0

                Kurztext = ""
                Langtext = ""
                Gewählt = False

                IsPaketAnfang = False
                IsPaketEnde = False
                IsPaketPos = False
                OZ = ""
            End With
        End With
    End Sub
    ''' <summary>
    ''' Like every property below, it has no backing field and reads or writes the insert command's
    ''' parameter. The getter therefore returns whatever was last set, even from a previous
    ''' position.
    ''' </summary>
    Public Property WarenkorbID() As Integer
        Get
            WarenkorbID = objCmdInsertPos.Parameters.Item("@WarenkorbID").Value
        End Get
        Set(ByVal Value As Integer)
            objCmdInsertPos.Parameters.Item("@WarenkorbID").Value = Value
        End Set
    End Property

    Public Property SortID() As String
        Get
            SortID = objCmdInsertPos.Parameters.Item("@SortID").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@SortID").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as SmallInt, so values are limited to the Int16 range.
    ''' </summary>
    Public Property HStufe() As Int16
        Get
            HStufe = objCmdInsertPos.Parameters.Item("@HStufe").Value
        End Get
        Set(ByVal Value As Int16)
            objCmdInsertPos.Parameters.Item("@HStufe").Value = Value
        End Set
    End Property

    Public Property FormatID() As Int16
        Get
            FormatID = objCmdInsertPos.Parameters.Item("@FormatID").Value
        End Get
        Set(ByVal Value As Int16)
            objCmdInsertPos.Parameters.Item("@FormatID").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The three package flags default to False in the constructor and are sent as Bit columns.
    ''' </summary>
    Public Property IsPaketAnfang() As Boolean
        Get
            IsPaketAnfang = objCmdInsertPos.Parameters.Item("@IsPaketAnfang").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@IsPaketAnfang").Value = Value
        End Set
    End Property

    Public Property IsPaketEnde() As Boolean
        Get
            IsPaketEnde = objCmdInsertPos.Parameters.Item("@IsPaketEnde").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@IsPaketEnde").Value = Value
        End Set
    End Property

    Public Property IsPaketPos() As Boolean
        Get
            IsPaketPos = objCmdInsertPos.Parameters.Item("@IsPaketPos").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@IsPaketPos").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Reference number that MöglicherWarenkorbVorgänger uses to match rows between baskets.
    ''' </summary>
    Public Property PosReferenznummer() As String
        Get
            PosReferenznummer = objCmdInsertPos.Parameters.Item("@PosReferenznummer").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@PosReferenznummer").Value = Value
        End Set
    End Property

    Public Property UnterPosReferenznummer() As String
        Get
            UnterPosReferenznummer = objCmdInsertPos.Parameters.Item("@UnterPosReferenznummer").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@UnterPosReferenznummer").Value = Value
        End Set
    End Property

    Public Property Übertragungsrichtung() As String
        Get
            Übertragungsrichtung = objCmdInsertPos.Parameters.Item("@Richtung").Value
        End Get
        Set(ByVal Value As String)
            ' Under Option Compare Text, "s" and "e" also pass and are stored in lowercase as
            ' given. Any other value, including Nothing, only shows a message and keeps the
            ' previous value.
            If Value = "S" Or Value = "E" Then
                objCmdInsertPos.Parameters.Item("@Richtung").Value = Value
            Else
                MsgBox("Nur 'S'enden und 'E'mpfangen sind gültig")
            End If
        End Set
    End Property

    Public Property HKZ() As String
        Get
            HKZ = objCmdInsertPos.Parameters.Item("@HKZ").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@HKZ").Value = Value
        End Set
    End Property

    Public Property BestellNummer() As String
        Get
            BestellNummer = objCmdInsertPos.Parameters.Item("@BestellNummer").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@BestellNummer").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to an empty string in the constructor. The parameter accepts up to 15 characters.
    ''' </summary>
    Public Property OZ() As String
        Get
            OZ = objCmdInsertPos.Parameters.Item("@OZ").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@OZ").Value = Value
        End Set
    End Property


    ''' <summary>
    ''' Eventual and Alternativ have no constructor default, so they must be set before the first
    ''' SavePosition.
    ''' </summary>
    Public Property Eventual() As Boolean
        Get
            Eventual = objCmdInsertPos.Parameters.Item("@Eventual").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@Eventual").Value = Value
        End Set
    End Property

    Public Property Alternativ() As Boolean
        Get
            Alternativ = objCmdInsertPos.Parameters.Item("@Alternativ").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@Alternativ").Value = Value
        End Set
    End Property

    Public Property Einheit() As String
        Get
            Einheit = objCmdInsertPos.Parameters.Item("@Einheit").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@Einheit").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Menge as its own Float column; both are Doubles on this side.
    ''' </summary>
    Public Property AnzeigeMenge() As Double
        Get
            AnzeigeMenge = objCmdInsertPos.Parameters.Item("@AnzeigeMenge").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@AnzeigeMenge").Value = Value
        End Set
    End Property

    Public Property Menge() As Double
        Get
            Menge = objCmdInsertPos.Parameters.Item("@Menge").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@Menge").Value = Value
        End Set
    End Property

    Public Property Langtext() As String
        Get
            Langtext = objCmdInsertPos.Parameters.Item("@Langtext").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@Langtext").Value = Value
        End Set
    End Property

    Public Property Kurztext() As String
        Get
            Kurztext = objCmdInsertPos.Parameters.Item("@Kurztext").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@Kurztext").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' No default is set, so it must be assigned for each basket before saving.
    ''' </summary>
    Public Property MWST() As Double
        Get
            MWST = objCmdInsertPos.Parameters.Item("@MWST").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@MWST").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The umlaut property name maps to a parameter spelled with "ae", as with Wählbar and Gewählt.
    ''' </summary>
    Public Property HändlerPositionsNr() As String
        Get
            HändlerPositionsNr = objCmdInsertPos.Parameters.Item("@HaendlerPositionsNr").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@HaendlerPositionsNr").Value = Value
        End Set
    End Property

    Public Property HändlerUnterPositionsNr() As String
        Get
            HändlerUnterPositionsNr = objCmdInsertPos.Parameters.Item("@HaendlerUnterPositionsNr").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@HaendlerUnterPositionsNr").Value = Value
        End Set
    End Property

    Public Property Hinweis() As String
        Get
            Hinweis = objCmdInsertPos.Parameters.Item("@Hinweis").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@Hinweis").Value = Value
        End Set
    End Property


    ''' <summary>
    ''' Defaults to 0 in the constructor, alongside an empty Fehlertext.
    ''' </summary>
    Public Property Fehlercode() As Integer
        Get
            Fehlercode = objCmdInsertPos.Parameters.Item("@Fehlercode").Value
        End Get
        Set(ByVal Value As Integer)
            objCmdInsertPos.Parameters.Item("@Fehlercode").Value = Value
        End Set
    End Property

    Public Property Fehlertext() As String
        Get
            Fehlertext = objCmdInsertPos.Parameters.Item("@Fehlertext").Value
        End Get
        Set(ByVal Value As String)
            objCmdInsertPos.Parameters.Item("@Fehlertext").Value = Value
        End Set
    End Property

    Public Property AngebotsPreis() As Double
        Get
            AngebotsPreis = objCmdInsertPos.Parameters.Item("@AngebotsPreis").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@AngebotsPreis").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' NettoPreis and ProzentZuAbschlag default to 0, while AngebotsPreis and PreisBasis start
    ''' without a value.
    ''' </summary>
    Public Property NettoPreis() As Double
        Get
            NettoPreis = objCmdInsertPos.Parameters.Item("@NettoPreis").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@NettoPreis").Value = Value
        End Set
    End Property

    Public Property PreisBasis() As Double
        Get
            PreisBasis = objCmdInsertPos.Parameters.Item("@PreisBasis").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@PreisBasis").Value = Value
        End Set
    End Property

    Public Property ProzentZuAbschlag() As Double
        Get
            ProzentZuAbschlag = objCmdInsertPos.Parameters.Item("@ProzentZuAbschlag").Value
        End Get
        Set(ByVal Value As Double)
            objCmdInsertPos.Parameters.Item("@ProzentZuAbschlag").Value = Value
        End Set
    End Property

    Public Property Wählbar() As Boolean
        Get
            Wählbar = objCmdInsertPos.Parameters.Item("@waehlbar").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@waehlbar").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The flag that the predecessor search tests as gewaehlt &lt;&gt; 0 in the given basket. It
    ''' defaults to False.
    ''' </summary>
    Public Property Gewählt() As Boolean
        Get
            Gewählt = objCmdInsertPos.Parameters.Item("@gewaehlt").Value
        End Get
        Set(ByVal Value As Boolean)
            objCmdInsertPos.Parameters.Item("@gewaehlt").Value = Value
        End Set
    End Property

End Class
