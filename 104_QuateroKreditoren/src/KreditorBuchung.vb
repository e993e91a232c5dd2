' Loads, saves and deletes single rows of the KrediVerw_Buchungen table, keyed by ID. It also
' finds the invoice or credit note a booking was settled against, through
' KrediVerw_VerbuchteGutschriften. A caller either creates an instance with an ID and calls
' Nachlesen to fill the fields, or sets the properties and calls Speichern, which updates when the
' ID already exists and inserts otherwise. Löschen uses the Evrovan account type to choose between
' removing the whole invoice through Kreditor, booking out a credit note after a prompt, or
' deleting only this row. The shared methods wrap these steps for callers that hold only an ID or
' the lookup keys.
Imports Quatero.Kreditoren.KrediConnect
Imports Quatero.FiBu
Imports Quatero.Kreditoren.Allgemein
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

''' <summary>
''' Bildet eine Kreditorbuchung ab
''' </summary>
Public Class KreditorBuchung
    Inherits KreditorBuchungBase

#Region "Deklarationen"
    ''' <summary>
    ''' -1 marks a booking with no stored row: Nachlesen skips loading, and ExistsInDb looks up
    ''' ID=-1, which normally finds nothing, so Speichern inserts.
    ''' </summary>
    Private m_ID As Long = -1
    Private m_RechNr As String
    Private m_LiefNr As Integer
    ''' <summary>
    ''' Written to the table only by the INSERT in Speichern, so a new booking whose VorgNr is never
    ''' set is stored with this default.
    ''' </summary>
    Private m_VorgNr As String = "NO_Vorg"
    Private m_Datum As Date
    Private m_Betrag As Double
    Private m_KontoFiBu As String
    Private m_KontoEvrovan As KreditorEvrovanKonto
    Private m_Bemerkung As String
    Private m_OPBerechnung As Boolean
    Private m_FiBuGebucht As Boolean
    Private m_KST As String


#End Region

#Region "Konstruktoren"
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Only records the key; Nachlesen must be called before the other fields hold stored values.
    ''' </summary>
    Public Sub New(ByVal ID As Long)
        Me.New()
        m_ID = ID
    End Sub
#End Region

#Region "Methoden"
    ''' <summary>
    ''' Fügt der Buchung alle übrigen Eigenschaften hinzu, die an der übergebenen ID hängen
    ''' </summary>
    Public Sub Nachlesen()

        ' When the ID is -1, or no row matches the ID, every field keeps its current value.
        If Not m_ID = -1 Then
            Dim dt As DataTable = SqlConnector.GetData("SELECT * FROM KrediVerw_Buchungen WHERE ID=" & m_ID)

            If dt.Rows.Count > 0 Then
                m_ID = dt.Rows(0).Item("ID")
                m_RechNr = UtilString.NZ(dt.Rows(0).Item("RechNr"))
                m_LiefNr = UtilInt.NZ(dt.Rows(0).Item("LiefNr"))
                m_Datum = UtilString.NZ(dt.Rows(0).Item("Datum"), "01.01.1900")
                m_Betrag = UtilDouble.NZ(dt.Rows(0).Item("Betrag"))
                m_KontoFiBu = UtilString.NZ(dt.Rows(0).Item("KontoFiBu"))
                ' Set through the property so the stored enum name is parsed; a text that is
                ' no KreditorEvrovanKonto member makes Enum.Parse throw.
                KontoEvrovanBezeichnung = UtilString.NZ(dt.Rows(0).Item("KontoEvrovan"))
                m_Bemerkung = UtilString.NZ(dt.Rows(0).Item("Bemerkung"))
                ' These two columns are cast directly, with no NZ default as the other columns
                ' have.
                m_OPBerechnung = CType(dt.Rows(0).Item("OPBerechnung"), Boolean)
                m_FiBuGebucht = CType(dt.Rows(0).Item("FiBuGebucht"), Boolean)
                m_KST = UtilString.NZ(dt.Rows(0).Item("KST"))
            End If
        End If

    End Sub


    ''' <summary>
    ''' When ÜbergenesVorzeichen is True, the amount is stored exactly as set. Otherwise
    ''' SetKreditorVorzeichen derives the stored sign from the Evrovan account type.
    ''' </summary>
    Public Sub Speichern(Optional ÜbergenesVorzeichen As Boolean = False)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon

        cmd.Parameters.AddWithValue("@ID", m_ID)
        cmd.Parameters.AddWithValue("@RechNr", m_RechNr)
        cmd.Parameters.AddWithValue("@LiefNr", m_LiefNr)
        cmd.Parameters.AddWithValue("@VorgNr", m_VorgNr)
        cmd.Parameters.AddWithValue("@Datum", m_Datum)

        If ÜbergenesVorzeichen Then
            cmd.Parameters.AddWithValue("@Betrag", m_Betrag)
        Else
            cmd.Parameters.AddWithValue("@Betrag", SetKreditorVorzeichen(m_Betrag, m_KontoEvrovan))
        End If

        cmd.Parameters.AddWithValue("@KontoFiBu", m_KontoFiBu)
        ' Stores the enum member name, which Nachlesen parses back through the same property.
        cmd.Parameters.AddWithValue("@KontoEvrovan", KontoEvrovanBezeichnung)
        cmd.Parameters.AddWithValue("@Bemerkung", m_Bemerkung)
        cmd.Parameters.AddWithValue("@OPBerechnung", m_OPBerechnung)
        cmd.Parameters.AddWithValue("@FiBuGebucht", m_FiBuGebucht)
        ' The cost centre is limited to 50 characters through UtilString.NZLeft before it is
        ' stored.
        cmd.Parameters.AddWithValue("@KST", UtilString.NZLeft(m_KST, 50))

        If ExistsInDb() Then
            ' VorgNr is left out of the UPDATE, so it keeps the value from the first insert.
            cmd.CommandText = "UPDATE KrediVerw_Buchungen SET RechNr=@RechNr, LiefNr=@LiefNr, " & _
                                    " Datum=@Datum, Betrag=@Betrag, KontoFiBu=@KontoFiBu, KontoEvrovan=@KontoEvrovan, " & _
                                    " Bemerkung=@Bemerkung, OPBerechnung=@OPBerechnung, FiBuGebucht=@FiBuGebucht, KST=@KST " & _
                                    " WHERE ID=@ID"
        Else
            ' ID is not in the column list, so the table supplies it. m_ID is not read back
            ' afterwards.
            cmd.CommandText = "INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, " & _
                                    "Bemerkung, OPBerechnung, FiBuGebucht, KST) " & _
                                    " VALUES(@RechNr, @LiefNr, @VorgNr, @Datum, @Betrag, @KontoFiBu, @KontoEvrovan, @Bemerkung, " & _
                                    "@OPBerechnung, @FiBuGebucht, @KST)"

        End If

        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' MitMeldungen controls the credit-note prompt. RechnungLöschenBeiRechBuchung lets invoice
    ''' (KPL) and VER bookings delete only this row instead of the whole invoice.
    ''' </summary>
    Public Sub Löschen(ByVal MitMeldungen As Boolean, Optional RechnungLöschenBeiRechBuchung As Boolean = True)

        ' A split invoice's KPL booking is never allowed to remove the whole invoice; only this
        ' row is deleted.
        If m_KontoEvrovan = KreditorEvrovanKonto.KPL Then
            If Kreditor.IsSplittRechnung(m_RechNr, m_LiefNr) Then RechnungLöschenBeiRechBuchung = False
        End If

        ' In this case the work goes to Kreditor.Löschen with the invoice number and supplier, and
        ' this method itself deletes no KrediVerw_Buchungen row.
        If (m_KontoEvrovan = KreditorEvrovanKonto.KPL Or m_KontoEvrovan = KreditorEvrovanKonto.VER) AndAlso RechnungLöschenBeiRechBuchung Then
            Kreditor.Löschen(m_RechNr, m_LiefNr)
        Else
            If MitMeldungen Then
                ' Only credit-note accounts (GSS, GSV) are prompted. Answering No exits without
                ' deleting. Any result other than No or Yes falls through to the deletion below.
                If m_KontoEvrovan = KreditorEvrovanKonto.GSS OrElse m_KontoEvrovan = KreditorEvrovanKonto.GSV Then
                    Select Case EvrovanMsgBox.Show("Sie beabsichtigen eine Gutschriftbuchung zu löschen.", EvrovanMsgBoxStyle.ButtonYesNo, "Gutschrift ausbuchen", "Buchung löschen")
                        Case EvrovanMsgBoxResult.EvrovanNo
                            Exit Sub
                        Case EvrovanMsgBoxResult.EvrovanYes
                            ' For GSV, m_RechNr is used as the invoice number and the credit note
                            ' is looked up. For GSS, m_RechNr is the credit-note number and the
                            ' invoice is looked up. The amount is always passed as positive.
                            If m_KontoEvrovan = KreditorEvrovanKonto.GSV Then
                                KrediConnect.Kreditoren_GutschriftAusbuchen(m_RechNr, Me.GetVerbuchteGutschrift().RechNr, m_LiefNr, Math.Abs(m_Betrag))
                            Else
                                KrediConnect.Kreditoren_GutschriftAusbuchen(Me.GetVerbuchteRechnung().RechNr, m_RechNr, m_LiefNr, Math.Abs(m_Betrag))
                            End If

                            ' After booking out the credit note, the method leaves without logging
                            ' and without deleting the row here.
                            Exit Sub

                    End Select
                End If
            End If
            ' The log entry is written before the DELETE, so it is recorded even if the delete
            ' then fails.
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kreditorenverwaltung, "Kreditor Buchung gelöscht: " & m_RechNr & ", " & m_KontoEvrovan.ToString & ", " & m_Betrag, ProgLog.Wichtigkeit.unkritisch)
            Dim cmd As New SqlCommand
            cmd.Connection = SqlConnector.GetSqlCon

            cmd.Parameters.AddWithValue("@ID", m_ID)

            cmd.CommandText = "DELETE FROM KrediVerw_Buchungen WHERE ID=@ID"

            cmd.ExecuteNonQuery()

        End If
    End Sub

    ''' <summary>
    ''' Relies on DLookUp returning Nothing when no row matches the ID.
    ''' </summary>
    Private Function ExistsInDb() As Boolean
        If SqlConnector.DLookUp("ID", "KrediVerw_Buchungen", "ID=" & m_ID) Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Bei Rechnungsbuchungen liefert die Methode die Gutschrift, mit der diese verbucht wurden
    ''' </summary>
    Public Function GetVerbuchteGutschrift() As Kreditor
        Try
            ' Matches on invoice number, supplier and the absolute amount, because stored amounts
            ' carry a sign. UtilString.ReplaceKomma formats the amount for the SQL text. Example:
            ' a booking of -120.5 is matched against Betrag 120.5.
            Dim GsNr As String = SqlConnector.DLookUp("GsNr", "KrediVerw_VerbuchteGutschriften", _
                                                      "RechNr='" & Replace(m_RechNr, "'", "''") & "' AND LiefNr=" & m_LiefNr & " AND Betrag=" & UtilString.ReplaceKomma(Math.Abs(m_Betrag)))

            Return New Kreditor(GsNr, m_LiefNr)
        Catch ex As Exception
            ' Any failure is shown in an error box and yields Nothing instead of propagating.
            EvrovanErrorBox.Show("KreditorBuchung", "GetVerbuchteGutschrift", ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Bei Gutschriftbuchungen liefert die Methode die Rechnung, mit der diese verbucht wurden
    ''' </summary>
    Public Function GetVerbuchteRechnung() As Kreditor
        Try
            ' The mirror of GetVerbuchteGutschrift: m_RechNr is matched against the GsNr column
            ' and the invoice number is returned.
            Dim RechNr As String = SqlConnector.DLookUp("RechNr", "KrediVerw_VerbuchteGutschriften", _
                                                      "GsNr='" & Replace(m_RechNr, "'", "''") & "' AND LiefNr=" & m_LiefNr & " AND Betrag=" & UtilString.ReplaceKomma(Math.Abs(m_Betrag)))

            Return New Kreditor(RechNr, m_LiefNr)
        Catch ex As Exception
            EvrovanErrorBox.Show("KreditorBuchung", "GetVerbuchteRechnung", ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the stored row first, so that Löschen can decide by the account type and numbers.
    ''' RechnungLöschenBeiRechBuchung keeps its default of True.
    ''' </summary>
    Public Shared Sub Löschen(ByVal ID As Long, MitMeldungen As Boolean)

        Dim oBuchung As New KreditorBuchung(ID)
        oBuchung.Nachlesen()

        oBuchung.Löschen(MitMeldungen)
    End Sub

    ''' <summary>
    ''' Builds a transient booking that is never saved, only to reuse the instance lookup. The sign
    ''' of Betrag does not matter because the lookup uses the absolute value.
    ''' </summary>
    Public Shared Function GetVerbuchteGutschrift(RechNr As String, LiefNr As Integer, Betrag As Double) As Kreditor
        Dim oBuchung As New KreditorBuchung

        oBuchung.RechNr = RechNr
        oBuchung.LiefNr = LiefNr
        oBuchung.Betrag = Betrag

        Return oBuchung.GetVerbuchteGutschrift
    End Function

    Public Shared Function GetVerbuchteRechnung(GsNr As String, LiefNr As Integer, Betrag As Double) As Kreditor
        Dim oBuchung As New KreditorBuchung

        ' The credit-note number goes into RechNr because the instance lookup reads m_RechNr as
        ' the GsNr.
        oBuchung.RechNr = GsNr
        oBuchung.LiefNr = LiefNr
        oBuchung.Betrag = Betrag

        Return oBuchung.GetVerbuchteRechnung
    End Function
#End Region

#Region "Properties"

    Public Property ID() As Long
        Get
            Return m_ID
        End Get
        Set(ByVal value As Long)
            m_ID = value
        End Set
    End Property

    Public Property RechNr() As String
        Get
            Return m_RechNr
        End Get
        Set(ByVal value As String)
            m_RechNr = value
        End Set
    End Property

    ''' <summary>
    ''' Typed String over an Integer field. The value is converted on each get and set, so setting a
    ''' non-numeric text throws.
    ''' </summary>
    Public Property LiefNr() As String
        Get
            Return m_LiefNr
        End Get
        Set(ByVal value As String)
            m_LiefNr = value
        End Set
    End Property

    Public Property VorgNr() As String
        Get
            Return m_VorgNr
        End Get
        Set(ByVal value As String)
            m_VorgNr = value
        End Set
    End Property

    Public Property Datum() As Date
        Get
            Return m_Datum
        End Get
        Set(ByVal value As Date)
            m_Datum = value
        End Set
    End Property

    Public Property Betrag() As Double
        Get
            Return m_Betrag
        End Get
        Set(ByVal value As Double)
            m_Betrag = value
        End Set
    End Property

    Public Property KontoFiBu() As String
        Get
            Return m_KontoFiBu
        End Get
        Set(ByVal value As String)
            m_KontoFiBu = value
        End Set
    End Property

    Public Property KontoEvrovan() As KreditorEvrovanKonto
        Get
            Return m_KontoEvrovan
        End Get
        Set(ByVal value As KreditorEvrovanKonto)
            m_KontoEvrovan = value
        End Set
    End Property

    ''' <summary>
    ''' This enum member name is the text stored in the KontoEvrovan column.
    ''' </summary>
    Public Property KontoEvrovanBezeichnung() As String
        Get
            ' Returns the member name of the current enum value, or Nothing if the value is no
            ' defined member.
            Return System.Enum.GetName(GetType(KreditorEvrovanKonto), m_KontoEvrovan)
        End Get
        Set(ByVal value As String)
            m_KontoEvrovan = CType(System.Enum.Parse(GetType(KreditorEvrovanKonto), value), KreditorEvrovanKonto)
        End Set
    End Property

    Public Property Bemerkung() As String
        Get
            Return m_Bemerkung
        End Get
        Set(ByVal value As String)
            m_Bemerkung = value
        End Set
    End Property

    Public Property OPBerechnung() As Boolean
        Get
            Return m_OPBerechnung
        End Get
        Set(ByVal value As Boolean)
            m_OPBerechnung = value
        End Set
    End Property

    Public Property FiBuGebucht() As Boolean
        Get
            Return m_FiBuGebucht
        End Get
        Set(ByVal value As Boolean)
            m_FiBuGebucht = value
        End Set
    End Property

    Public Property KST() As String
        Get
            Return m_KST
        End Get
        Set(ByVal value As String)
            m_KST = value
        End Set
    End Property
#End Region

End Class
