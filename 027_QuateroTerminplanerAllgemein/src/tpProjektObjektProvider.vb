' Keeps projects visible in the planner by mirroring each one as a pm_Objekte row of type Projekt,
' matched by ProjektNr and ProjektArt. Rows are not deleted here. Einblenden either reactivates an
' existing row (Aktiviert=1) or creates one through tpObjekt.Anlegen with fresh ids, and
' Ausblenden sets Aktiviert=0, so a project keeps its RessourceId across hiding and showing. After
' showing, the stored procedure TP_CheckProjektRessourcenBelegung is run for the project. Most
' methods report errors only through a message box and then return a neutral value.
Imports Quatero.Basis.Datentypen
Public Class tpProjektObjektProvider
    ''' <summary>
    ''' Stored in the database as the member name (P or V) via ToString, so renaming a member
    ''' changes the stored text. V has the value 2.
    ''' </summary>
    Public Enum ProjektArt
        P = 1
        V
    End Enum

    ''' <summary>
    ''' By default only active rows are counted.
    ''' </summary>
    Public Shared Function IsProjektInTerminplaner(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt) As Boolean
        Return IsProjektInTerminplaner(ProjektNr, ProjektArt, True)
    End Function

    ''' <summary>
    ''' Counts matching project rows. With AktivPrüfen, a NULL Aktiviert counts as inactive through
    ''' isnull(...,0). An empty ProjektNr gives False without a query, and after an error the
    ''' function returns its default, False.
    ''' </summary>
    Public Shared Function IsProjektInTerminplaner(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt, ByVal AktivPrüfen As Boolean) As Boolean
        If UtilString.IsStringLeer(ProjektNr) = True Then
            Return False
        End If

        Try
            Dim adoCmd As New SqlClient.SqlCommand
            With adoCmd
                .Connection = tpConnect.SqlConnector.GetSqlCon()
                .Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr, ""))
                .Parameters.AddWithValue("@TypID", tpObjekttypId.Projekt)
                .Parameters.AddWithValue("@ProjektArt", ProjektArt.ToString)
                .CommandText = "SELECT COUNT(RessourceID) As Vorhanden FROM pm_Objekte WHERE TypID=@TypID AND ProjektNr=@ProjektNr AND ProjektArt=@ProjektArt"
                If AktivPrüfen = True Then
                    .CommandText &= " AND isnull(Aktiviert,0)=1 "
                End If

                If UtilInt.NZ(.ExecuteScalar) > 0 Then
                    Return True
                Else
                    Return False
                End If
            End With
        Catch ex As Exception
            MsgBox("#tpProjektObjektProvider.IsProjektInTerminplaner#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try
    End Function

    ''' <summary>
    ''' Looks up the project's description before showing it: for kind V from
    ''' KleinteilKopf.InterneInfo by Nummer, otherwise from Projekte.Bezeichnung. There is no Try
    ''' here, so a failing lookup throws to the caller instead of showing a message.
    ''' </summary>
    Public Shared Sub ProjektInTerminplanerEinblenden(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt)
        Dim ProjektBezeichnung As String = ""

        Dim adoCmd As New SqlClient.SqlCommand
        With adoCmd
            .Connection = tpConnect.SqlConnector.GetSqlCon()
            .Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr, ""))
            If ProjektArt = ProjektArt.V Then
                .CommandText = "SELECT InterneInfo FROM KleinteilKopf WHERE Nummer=@ProjektNr"
            Else
                .CommandText = "SELECT Bezeichnung FROM Projekte WHERE ProjektNr=@ProjektNr"
            End If
            ProjektBezeichnung = UtilString.NZ(.ExecuteScalar)
        End With

        ProjektInTerminplanerEinblenden(ProjektNr, ProjektArt, ProjektBezeichnung)
    End Sub

    ''' <summary>
    ''' The existence check passes False so that a hidden row is found and reactivated, rather than
    ''' a second row being created.
    ''' </summary>
    Public Shared Sub ProjektInTerminplanerEinblenden(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt, ByVal ProjektBezeichnung As String)
        If UtilString.IsStringLeer(ProjektNr) = True Then
            Exit Sub
        End If

        Try
            If IsProjektInTerminplaner(ProjektNr, ProjektArt, False) = True Then
                Dim adoCmd As New SqlClient.SqlCommand
                With adoCmd
                    .Connection = tpConnect.SqlConnector.GetSqlCon()
                    .Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr, ""))
                    .Parameters.AddWithValue("@TypID", tpObjekttypId.Projekt)
                    .Parameters.AddWithValue("@ProjektArt", ProjektArt.ToString)
                    .CommandText = "UPDATE pm_Objekte SET Aktiviert=1 WHERE TypID=@TypID AND ProjektNr=@ProjektNr AND ProjektArt=@ProjektArt "
                    .ExecuteNonQuery()
                End With
            Else
                Dim objObjekt As New tpObjekt

                ' New rows take the next RessourceId and the next SortId, which places the project
                ' after all existing objects.
                objObjekt.RessourceId = tpObjekt.GetNextNummer
                objObjekt.SortId = tpObjekt.GetNextRessSortID
                ' With ProjektNr "4711" and description "Halle" the name becomes "4711 Halle";
                ' with no description it is just "4711".
                If UtilString.IsStringLeer(ProjektBezeichnung) = True Then
                    objObjekt.Bezeichnung = UtilString.NZ(ProjektNr, "")
                Else
                    objObjekt.Bezeichnung = String.Format("{0} {1}", UtilString.NZ(ProjektNr, ""), UtilString.NZ(ProjektBezeichnung, ""))
                End If
                objObjekt.TypId = tpObjekttypId.Projekt
                objObjekt.ProjektNr = ProjektNr
                objObjekt.ProjektArt = ProjektArt
                objObjekt.Anlegen()
            End If

            'Falls Projekt so aktiviert wurde, konnten RessBelegungen bereits eingetragen sein -> Filter ändern 
            RessourcenBelegungFürProjektAktualisieren(ProjektNr, ProjektArt)

        Catch ex As Exception
            MsgBox("#tpProjektObjektProvider.ProjektInTerminplanerAnlegen#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try
    End Sub

    ''' <summary>
    ''' Hides a project by clearing Aktiviert. The row stays, so a later Einblenden reuses it.
    ''' Nothing happens when the number is empty or no active row exists.
    ''' </summary>
    Public Shared Sub ProjektInTerminplanerAusblenden(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt)
        If UtilString.IsStringLeer(ProjektNr) = True Then
            Exit Sub
        End If

        If IsProjektInTerminplaner(ProjektNr, ProjektArt, True) = False Then
            Exit Sub
        End If

        Try
            Dim adoCmd As New SqlClient.SqlCommand
            With adoCmd
                .Connection = tpConnect.SqlConnector.GetSqlCon()
                .Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr, ""))
                .Parameters.AddWithValue("@TypID", tpObjekttypId.Projekt)
                .Parameters.AddWithValue("@ProjektArt", ProjektArt.ToString)
                .CommandText = "UPDATE pm_Objekte SET Aktiviert=0 WHERE TypID=@TypID AND ProjektNr=@ProjektNr AND ProjektArt=@ProjektArt "
                .ExecuteNonQuery()
            End With

        Catch ex As Exception
            MsgBox("#tpProjektObjektProvider.ProjektInTerminplanerAusblenden#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the project's row into a tpObjekt. It returns Nothing for an empty number, for no
    ''' match, or after an error. If several rows match, only the first is used.
    ''' </summary>
    Public Shared Function GetObjektToProjekt(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt) As tpObjekt
        Dim ObjektToProjekt As tpObjekt = Nothing

        If UtilString.IsStringLeer(ProjektNr) = True Then
            Return Nothing
        End If

        Try
            Dim adoCmd As New SqlClient.SqlCommand
            With adoCmd
                .Connection = tpConnect.SqlConnector.GetSqlCon()
                .Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr, ""))
                .Parameters.AddWithValue("@TypID", tpObjekttypId.Projekt)
                .Parameters.AddWithValue("@ProjektArt", ProjektArt.ToString)
                .CommandText = "SELECT * FROM pm_Objekte WHERE TypID=@TypID AND ProjektNr=@ProjektNr AND ProjektArt=@ProjektArt "
                Dim dtRecs As DataTable = tpConnect.SqlConnector.GetData(adoCmd)

                If Not dtRecs Is Nothing Then
                    If dtRecs.Rows.Count > 0 Then
                        ObjektToProjekt = New tpObjekt

                        ObjektToProjekt.RessourceId = dtRecs.Rows(0)("RessourceID")
                        ObjektToProjekt.Bezeichnung = UtilString.NZ(dtRecs.Rows(0)("Bezeichnung"))
                        ' NULL columns fall back to defaults: AngestelltenNr -1, white colour,
                        ' TypId 1 and SortId 999. Visible mirrors Aktiviert.
                        ObjektToProjekt.AngestelltenNr = UtilInt.NZ(dtRecs.Rows(0)("AngestelltenNr"), -1)
                        ObjektToProjekt.Farbe = UtilInt.NZ(dtRecs.Rows(0)("Farbe"), &HFFFFFF)
                        ObjektToProjekt.TypId = CType(UtilInt.NZ(dtRecs.Rows(0)("TypID"), 1), tpObjekttypId)
                        ObjektToProjekt.SortId = UtilInt.NZ(dtRecs.Rows(0)("SortID"), 999)
                        ObjektToProjekt.Visible = UtilBool.NZ(dtRecs.Rows(0)("Aktiviert"))
                        ObjektToProjekt.ProjektNr = UtilString.NZ(dtRecs.Rows(0)("ProjektNr"))
                        ' ProjektArt is stored as text and parsed back into the enum, defaulting
                        ' to P for NULL. Text that names no member makes Enum.Parse throw, which
                        ' ends in the message box and a Nothing result.
                        ObjektToProjekt.ProjektArt = CType([Enum].Parse(GetType(ProjektArt),
                                                        UtilString.NZ(dtRecs.Rows(0)("ProjektArt"), ProjektArt.P.ToString)), ProjektArt)

                        Return ObjektToProjekt
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("#tpProjektObjektProvider.GetObjektToProjekt#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the stored procedure with the project number, the Projekt object type and the kind
    ''' name. Setting CommandType to StoredProcedure makes CommandText the procedure name.
    ''' </summary>
    Public Shared Sub RessourcenBelegungFürProjektAktualisieren(ByVal ProjektNr As String, ByVal ProjektArt As ProjektArt)
        If UtilString.IsStringLeer(ProjektNr) = True Then
            Exit Sub
        End If

        Try
            Dim adoCmd As New SqlClient.SqlCommand
            With adoCmd
                .Connection = tpConnect.SqlConnector.GetSqlCon()
                .CommandType = CommandType.StoredProcedure
                .Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr, ""))
                .Parameters.AddWithValue("@ObjektTypID", tpObjekttypId.Projekt)
                .Parameters.AddWithValue("@ProjektArt", ProjektArt.ToString)
                .CommandText = "TP_CheckProjektRessourcenBelegung"
                .ExecuteNonQuery()
            End With

        Catch ex As Exception
            MsgBox("#tpProjektObjektProvider.RessourcenBelegungFürProjektAktualisieren#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try
    End Sub

    ''' <summary>
    ''' Tells whether a resource id is a project row of the given kind, and hands its ProjektNr back
    ''' through the ByRef argument. Ids of 0 or below return False without a query and leave
    ''' ProjektNr unchanged.
    ''' </summary>
    Public Shared Function IsRessourceProjekt(ByVal RessourceID As Integer, ByVal ProjektArt As ProjektArt, ByRef ProjektNr As String) As Boolean
        If RessourceID <= 0 Then
            Return False
        End If

        Try
            Dim adoCmd As New SqlClient.SqlCommand
            With adoCmd
                .Connection = tpConnect.SqlConnector.GetSqlCon()
                .Parameters.AddWithValue("@RessourceID", RessourceID)
                .Parameters.AddWithValue("@TypID", tpObjekttypId.Projekt)
                .Parameters.AddWithValue("@ProjektArt", ProjektArt.ToString)
                .CommandText = "SELECT ProjektNr FROM pm_Objekte " & _
                               " WHERE RessourceID=@RessourceID AND TypID=@TypID AND ProjektArt=@ProjektArt "
                ' ExecuteScalar gives Nothing when no row matches, and True follows only when a
                ' matching row has a non-empty ProjektNr.
                ProjektNr = UtilString.NZ(.ExecuteScalar)
                If Not UtilString.IsStringLeer(ProjektNr) Then
                    Return True
                End If
            End With

        Catch ex As Exception
            MsgBox("#tpProjektObjektProvider.IsRessourceProjekt#" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "!!! Fehler !!!")
        End Try

        Return False
    End Function

End Class
