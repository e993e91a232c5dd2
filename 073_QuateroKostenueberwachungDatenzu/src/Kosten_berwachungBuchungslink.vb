Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Base for all booking links. A link row holds Art, ProjektNr and LfdNr of the cost split
''' entry plus the type's own link fields. The fields flagged as foreign keys identify the
''' booking when BuchungExist searches for an existing link.
''' </summary>
Public MustInherit Class KostenüberwachungBuchungslink

#Region "Definitionen Link-Eigenschaften & Methoden zur instanzierung i.A. 1:1 eigentlich nur abgeleitet erlaubt"

    Private m_strProjektNrVorhandeneBuchung As String
    Private m_strArtVorhandeneBuchung As String
    Private m_intLfdNrVorhandeneBuchung As Integer
    Private m_strProjektNr As String
    ''' <summary>
    ''' Column names of the three key fields. Change them before the first Create, Update or
    ''' Delete call, because the command text is built once and cached.
    ''' </summary>
    Private m_strFeldNameProjektNr As String = "ProjektNr"
    Private m_strArt As String
    Private m_strFeldNameArt As String = "Art"
    Private m_intLfdNr As Integer
    Private m_strFeldNameLfdNr As String = "LfdNr"
    Private m_strLinkTabelle As String
    Private m_objCon As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Commands are built on first use and then reused. Later calls refresh only the parameter
    ''' values, so changes to LinkTabelle or the field set after that point do not reach the
    ''' SQL.
    ''' </summary>
    Private m_objCmd As System.Data.SqlClient.SqlCommand
    Private m_objCmdUpdate As System.Data.SqlClient.SqlCommand
    Private m_objCmdDelete As System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' Keyed by "K" plus the parameter name. m_objColFremdSchlüssel holds the same SqlParameter
    ''' objects, as a subset of m_objColFelder.
    ''' </summary>
    Friend m_objColFelder As New Collection
    Friend m_objColFremdSchlüssel As New Collection
    ''' <summary>
    ''' Default True. When False, BuchungExist returns False without a query.
    ''' </summary>
    Private blnBestehendeBuchungAnpassen As Boolean = True
    Friend Property BestehendeBuchungAutomatischAnpassen() As Boolean
        Get
            Return (blnBestehendeBuchungAnpassen)
        End Get
        Set(ByVal value As Boolean)
            blnBestehendeBuchungAnpassen = value
        End Set
    End Property


    ''' <summary>
    ''' Connection-Eigenschaft 
    ''' </summary>
    ''' <value>SQL-Verbindung für DB-Abfragen</value>
    ''' <returns>SQL-Verbindung</returns>      
    Public Property Connection() As SqlConnection
        Get
            Return (m_objCon)
        End Get
        Set(ByVal Con As SqlConnection)
            m_objCon = Con
        End Set
    End Property

    ''' <summary>
    ''' LinktTabellen-Eigenschaft 
    ''' </summary>
    ''' <value>OÜ-Link-Tabelle</value>
    ''' <returns>OÜ-Link-Tabelle</returns>        
    Public Property LinkTabelle() As String
        Get
            Return (m_strLinkTabelle)
        End Get
        Set(ByVal Avalue As String)
            m_strLinkTabelle = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property ArtVorhandeneBuchung 
    ''' </summary>
    ''' <value>
    ''' Enthält nach Prüfung auf vorhandenen Buchungseintrag
    ''' die Art des jeweiligen Projekts zu der die Buchung vorhanden ist.
    ''' Wird von Funktion BuchungExist gefüllt.
    ''' </value>
    Public Property ArtVorhandeneBuchung() As String
        Get
            Return (m_strArtVorhandeneBuchung)
        End Get
        Set(ByVal Avalue As String)
            m_strArtVorhandeneBuchung = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property ProjektNrVorhandeneBuchung 
    ''' </summary>
    ''' <value>
    ''' Enthält nach Prüfung auf vorhandenen Buchungseintrag
    ''' die Projektnummer des jeweiligen Projekts zu der die Buchung vorhanden ist.
    ''' Wird von Funktion BuchungExist gefüllt.
    ''' </value>
    Public Property ProjektNrVorhandeneBuchung() As String
        Get
            Return (m_strProjektNrVorhandeneBuchung)
        End Get
        Set(ByVal Avalue As String)
            m_strProjektNrVorhandeneBuchung = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property LfdNrVorhandeneBuchung 
    ''' </summary>
    ''' <value>
    ''' Enthält nach Prüfung auf vorhandenen Buchungseintrag
    ''' die LfdNr des jeweiligen Projekts zu der die Buchung vorhanden ist.
    ''' Wird von Funktion BuchungExist gefüllt.
    ''' </value>
    Public Property LfdNrVorhandeneBuchung() As Integer
        Get
            Return (m_intLfdNrVorhandeneBuchung)
        End Get
        Set(ByVal Avalue As Integer)
            m_intLfdNrVorhandeneBuchung = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property ProjektNr 
    ''' </summary>
    ''' <value>Die zu verwendende Projektnummer.</value>
    Public Property ProjektNr() As String
        Get
            Return (m_strProjektNr)
        End Get
        Set(ByVal Avalue As String)
            m_strProjektNr = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property FeldnameProjektNr 
    ''' </summary>
    ''' <value>
    ''' Default "ProjektNr"; bei Bedarf vor dem erstmaligen Erstellen der Verknüpfung 
    ''' aber änderbar (z.B. Spalte "Art" in der Debitoren-Tabelle!).
    ''' Name des Spaltennamens der Projektnummer der OÜ-Link-Tabelle
    ''' </value>
    Public Property FeldnameProjektNr() As String
        Get
            Return (m_strFeldNameProjektNr)
        End Get
        Set(ByVal Avalue As String)
            m_strFeldNameProjektNr = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property Art 
    ''' </summary>
    ''' <value>
    ''' Die Art der Buchungen (Originalbuchung "p", Reisekosten "R",
    ''' Auflöse-Übernahmen aus der Zeiterfassung "z",...).
    ''' </value>
    Public Property Art() As String
        Get
            Return (m_strArt)
        End Get
        Set(ByVal Avalue As String)
            m_strArt = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property FeldnameArt 
    ''' </summary>
    ''' <value>
    ''' Default "Art"; bei Bedarf vor dem erstmaligen Erstellen der Verknüpfung 
    ''' änderbar.
    ''' Name des Spaltennamens der Art-Spalte der OÜ-Link-Tabelle
    ''' </value>
    Public Property FeldnameArt() As String
        Get
            Return (m_strFeldNameArt)
        End Get
        Set(ByVal Avalue As String)
            m_strFeldNameArt = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property LfdNr 
    ''' (identifiziert eindeutig einen Splittdatensatz, zu dem verknüpft
    '''  werden soll). 
    ''' </summary>
    ''' <value>Die zu verwendende LfdNr.</value>
    Public Property LfdNr() As Integer
        Get
            Return (m_intLfdNr)
        End Get
        Set(ByVal Avalue As Integer)
            m_intLfdNr = Avalue
        End Set
    End Property

    ''' <summary>
    ''' Property FeldnameLfdNr 
    ''' </summary>
    ''' <value>
    ''' Default "LfdNr"; bei Bedarf vor dem erstmaligen Erstellen der Verknüpfung 
    ''' aber änderbar (z.B. Spalte "Art" in der Debitoren-Tabelle!). 
    ''' Name des Spaltennamens der LfdNr der OÜ-Link-Tabelle
    ''' </value>
    Public Property FeldnameLfdNr() As String
        Get
            Return (m_strFeldNameLfdNr)
        End Get
        Set(ByVal Avalue As String)
            m_strFeldNameLfdNr = Avalue
        End Set
    End Property

    ''' <summary>
    ''' CreateLink-ValueMethode legt einen Link zw. Projekt und Kosten in der Link-Tabelle an.
    ''' </summary>        
    Public Overridable Sub CreateLink()

        If (m_objCmd Is Nothing) Then
            m_objCmd = New System.Data.SqlClient.SqlCommand
            m_objCmd.CommandType = CommandType.Text
            ' The column list and the placeholder list come from the same collection in the
            ' same order, so they line up position by position. Each link field's
            ' ParameterName serves as both column name and placeholder.
            m_objCmd.CommandText = "INSERT INTO [" & LinkTabelle & "](" & LinkTabelleFelder() & ") VALUES(" & LinkTabelleParameter() & ")"

            With m_objCmd.Parameters
                .Add("@Art", SqlDbType.VarChar, 1)
                .Add("@ProjektNr", SqlDbType.VarChar, 10)
                .Add("@LfdNr", SqlDbType.Int)
            End With

            m_objCmd.Connection = m_objCon

        End If

        With m_objCmd.Parameters

            .Item("@Art").Value = Art
            .Item("@ProjektNr").Value = ProjektNr
            .Item("@LfdNr").Value = LfdNr

        End With

        ' Copies the current link field values into the command on every call.
        Call UpdateCommandLinkFelder(m_objCmd)

        ' Any insert error, such as a duplicate key or a missing column, is swallowed, and the
        ' caller gets no signal.
        Try
            m_objCmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' UpdateLink-ValueMethode Aktualisierung der Link
    ''' </summary>        
    Public Overridable Sub UpdateLink()

        Dim strFelder As String = ""
        Dim param As SqlParameter

        If (m_objCmdUpdate Is Nothing) Then

            m_objCmdUpdate = New System.Data.SqlClient.SqlCommand
            m_objCmdUpdate.CommandType = CommandType.Text

            ' SET covers every link field, foreign keys included.
            For Each param In m_objColFelder

                strFelder = strFelder & "[" & param.ParameterName & "]=" & "@" & param.ParameterName & ","

            Next

            ' Needs at least one link field; Left trims the trailing comma. The row is matched
            ' by this object's Art, ProjektNr and LfdNr, so set those to the existing link's
            ' values before calling.
            m_objCmdUpdate.CommandText = "UPDATE [" & LinkTabelle & "] SET " & Left(strFelder, Len(strFelder) - 1) & _
                                        " WHERE [" & Me.FeldnameArt & "]=@Art AND " & _
                                        "[" & Me.FeldnameProjektNr & "]=@ProjektNr AND [" & _
                                         Me.FeldnameLfdNr & "]=@LfdNr"

            With m_objCmdUpdate.Parameters
                .Add("@Art", SqlDbType.VarChar, 1)
                .Add("@ProjektNr", SqlDbType.VarChar, 10)
                .Add("@LfdNr", SqlDbType.Int)
            End With

            m_objCmdUpdate.Connection = m_objCon

        End If

        With m_objCmdUpdate.Parameters

            .Item("@Art").Value = Art
            .Item("@ProjektNr").Value = ProjektNr
            .Item("@LfdNr").Value = LfdNr

        End With

        Call UpdateCommandLinkFelder(m_objCmdUpdate)

        ' Errors propagate from here. If no row matches, nothing is updated and no error is
        ' raised.
        m_objCmdUpdate.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' DeleteLink-ValueMethode Löschen eines vorhandenen Links zw. Projekt und Kosten 
    ''' </summary>        
    Public Overridable Sub DeleteLink()

        Dim strFelder As String = ""

        If (m_objCmdDelete Is Nothing) Then

            m_objCmdDelete = New System.Data.SqlClient.SqlCommand
            m_objCmdDelete.CommandType = CommandType.Text

            ' Matches only the three key values, so every link row in this table for that
            ' split entry is removed, whatever its link fields.
            m_objCmdDelete.CommandText = _
                                        "DELETE FROM [" & LinkTabelle & _
                                         "] " & _
                                        " WHERE " & FeldnameArt & "=@Art AND " & _
                                        FeldnameProjektNr & "=@ProjektNr AND " & _
                                        FeldnameLfdNr & "=@LfdNr"

            With m_objCmdDelete.Parameters
                .Add("@Art", SqlDbType.VarChar, 1)
                .Add("@ProjektNr", SqlDbType.VarChar, 10)
                .Add("@LfdNr", SqlDbType.Int)
            End With

            m_objCmdDelete.Connection = m_objCon

        End If

        With m_objCmdDelete.Parameters

            .Item("@Art").Value = Art
            .Item("@ProjektNr").Value = ProjektNr
            .Item("@LfdNr").Value = LfdNr

        End With

        Call UpdateCommandLinkFelder(m_objCmdDelete)

        m_objCmdDelete.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Adds the field, or replaces one with the same name, in both collections. A replaced
    ''' field moves to the end of the collection, which changes the column order of any command
    ''' built afterwards.
    ''' </summary>
    Public Sub SetLinkFeld(ByVal Feld As System.Data.SqlClient.SqlParameter, ByVal Wert As Object, Optional ByVal IsFremdSchlüssel As Boolean = False)

        Try
            Feld.Value = Wert
            ' Collection.Add raises an error on a duplicate key. The handler then removes the
            ' old entry and adds the field again.
            m_objColFelder.Add(Feld, "K" & Feld.ParameterName)
        Catch ex As Exception
            m_objColFelder.Remove("K" & Feld.ParameterName)
            m_objColFelder.Add(Feld, "K" & Feld.ParameterName)
        End Try
        ' 11.07.2006 ohne InIf: sonst fehlt Parameter beim erneuten Buchen!
        Try
            ' Clearing first means that a field set again without IsFremdSchlüssel drops out
            ' of the BuchungExist filter.
            m_objColFremdSchlüssel.Remove("K" & Feld.ParameterName)
        Catch ex As Exception
        End Try
        If IsFremdSchlüssel Then
            Try
                Feld.Value = Wert
                m_objColFremdSchlüssel.Add(Feld, "K" & Feld.ParameterName)
            Catch ex As Exception
                m_objColFremdSchlüssel.Remove("K" & Feld.ParameterName)
                m_objColFremdSchlüssel.Add(Feld, "K" & Feld.ParameterName)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' BuchungExist-Function prüft, ob Buchung bereits vorhanden ist.
    ''' </summary>
    ''' <param name="PJArt">Buchungsart</param>
    ''' <param name="PJNr">ProjektNummer</param>
    ''' <returns>TRUE =  Buchung vorhanden, FALSE = sonst</returns>
    ''' <remarks>
    ''' Sollte vor dem Erstellen eines neuen OÜ-Links aufgerufen werden. Ist eine
    ''' Buchung vorhanden und kein automatischere Anpassung erwünscht (z.B. Kosten-
    ''' übernahmen aus der Zeiterfassung sollen Manuell geändert werden können!), 
    ''' dann kann die entsprechende Buchung manuell gelöscht und neu angelegt werden.</remarks>
    Public Overridable Function BuchungExist(ByVal PJArt As String, ByVal PJNr As String) As Boolean
        ' Searches the link table for a link whose foreign-key fields equal the current
        ' values, and reports it through the *VorhandeneBuchung properties.
        Dim objCmd As New SqlClient.SqlCommand
        Dim blnResult As Boolean = False
        Dim objRow As DataRow
        Dim objDataSet As New DataSet
        Dim objDA As New SqlClient.SqlDataAdapter
        Dim param As System.Data.SqlClient.SqlParameter
        Dim strWhereFelder As String = ""

        If Me.blnBestehendeBuchungAnpassen Then

            For Each param In m_objColFremdSchlüssel
                strWhereFelder = strWhereFelder & "[" & param.ParameterName & "]=" & "@" & param.ParameterName & " AND "
            Next

            objCmd.Connection = Connection

            With objCmd
                .CommandType = CommandType.Text

                ' An empty or Nothing PJArt or PJNr matches any value, so BuchungExist("", "")
                ' finds a link in any project. Needs at least one foreign-key field; Left
                ' drops the trailing "AND ".
                .CommandText = "SELECT [" & FeldnameArt & "] AS Art," & _
                               "[" & FeldnameProjektNr & "] AS ProjektNr," & _
                               "[" & FeldnameLfdNr & "] AS LfdNr" & _
                               " FROM [" & LinkTabelle & "]" & _
                               " WHERE ([" & FeldnameArt & "]=@SuchArt OR ''=@SuchArt)" & _
                               " AND ([" & FeldnameProjektNr & "]=@SuchProjektNr OR ''=@SuchProjektNr)" & _
                               " AND " & Left(strWhereFelder, Len(strWhereFelder) - 4)

                .Parameters.Add("@SuchArt", SqlDbType.VarChar).Value = If(PJArt, "")
                .Parameters.Add("@SuchProjektNr", SqlDbType.VarChar).Value = If(PJNr, "")

            End With

            ' Fills the @ placeholders of the foreign-key columns.
            UpdateCommandLinkFelder(objCmd)

            objDA.SelectCommand = objCmd
            objDA.Fill(objDataSet)

            If objDataSet.Tables(0).Rows.Count > 0 Then

                ' Takes the first match; without ORDER BY, which row that is depends on the
                ' database. The properties are set only on a match, so after a miss the values
                ' from an earlier call remain.
                objRow = objDataSet.Tables(0).Rows(0)
                '----- alten Art, Projnr und LfdNr. ermitteln -----
                Me.ArtVorhandeneBuchung = objRow("Art")
                ' DataRow lookup falls back to a case-insensitive match, so "Projektnr" finds
                ' the ProjektNr alias.
                Me.ProjektNrVorhandeneBuchung = objRow("Projektnr")
                Me.LfdNrVorhandeneBuchung = objRow("LfdNr")

                '----- alte Link identifizert --> altem Link updaten
                '----- und LöschDatum, LöschUhrzeit & LöschBenutzer leeren
                blnResult = True
            End If

            objDataSet = Nothing

            objDA = Nothing

        End If

        Return blnResult

    End Function

    ''' <summary>
    ''' Example for a supplier invoice:
    ''' "[Art],[ProjektNr],[KST_LfdNr],[LiefNummer],[RechNr],[RechDatum],[Betrag],[NettoBetrag],[gebucht],[KST],[Bemerkung]".
    ''' </summary>
    Protected Friend Function LinkTabelleFelder() As String

        Dim param As SqlParameter
        Dim strFelder As String = ""

        strFelder = "[" & Me.FeldnameArt & "]," & _
                    "[" & Me.FeldnameProjektNr & "]," & _
                    "[" & Me.FeldnameLfdNr & "],"

        For Each param In m_objColFelder

            strFelder = strFelder & "[" & param.ParameterName & "],"

        Next

        Return (Left(strFelder, Len(strFelder) - 1))

    End Function

    ''' <summary>
    ''' The first three placeholders are fixed, whatever the key column names are. Spaces are
    ''' stripped from field names.
    ''' </summary>
    Protected Friend Function LinkTabelleParameter() As String

        Dim param As SqlParameter
        Dim strParams As String = "@Art,@ProjektNr,@LfdNr,"

        For Each param In m_objColFelder

            strParams = strParams & "@" & Replace(param.ParameterName, " ", "") & ","

        Next

        Return (Left(strParams, Len(strParams) - 1))

    End Function

    Friend Sub UpdateCommandLinkFelder(ByVal objCmd As System.Data.SqlClient.SqlCommand)

        Dim param As SqlParameter
        Dim paramNeu As SqlParameter

        For Each param In m_objColFelder

            ' A SqlParameter can belong to only one parameter collection, so each command gets
            ' a copy carrying the current Value.
            paramNeu = New SqlParameter(param.ParameterName, param.SqlDbType, param.Size, param.Direction, param.IsNullable, param.Precision, param.Scale, param.SourceColumn, param.SourceVersion, param.Value)
            Try
                objCmd.Parameters.Add(paramNeu)
            Catch ex As Exception
                objCmd.Parameters.Remove("K" & paramNeu.ParameterName)
                objCmd.Parameters.Add(paramNeu)
            End Try

        Next

    End Sub

#End Region

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection)
        m_objCon = Con
    End Sub

    ''' <summary>
    ''' BestehendeBuchungAnpassen decides whether BuchungExist queries at all.
    ''' </summary>
    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal BestehendeBuchungAnpassen As Boolean)
        m_objCon = Con
        blnBestehendeBuchungAnpassen = BestehendeBuchungAnpassen
    End Sub

    ''' <summary>
    ''' Leaves Connection empty. Set it before any command is run.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
