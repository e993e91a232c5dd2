' Loads planner objects from pm_Objekte into tpObjekt instances, either singly, by type with an
' optional active filter, or as the members of a group through pm_RessGruppen, and removes an
' object's calendar link. Every lookup goes through tpConnect.SqlConnector, and most list loaders
' catch errors, show a message box and return Nothing. GetFarbeFürMaps turns the stored color into
' HTML background and text colors. When no color is stored, it falls back to a palette slot chosen
' from the object's row position.
Imports Quatero.Basis.Datentypen
Imports Quatero.Terminplaner.Allgemein

Public Class tpObjekt
    Inherits Allgemein.tpObjekt

    ''' <summary>
    ''' Leaves all inherited fields at their defaults; the shared loaders use this and then set
    ''' properties one by one.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only the fields passed in are set; the rest keep the base class defaults.
    ''' </summary>
    Public Sub New(ByVal RessId As Integer)
        m_RessourceId = RessId
    End Sub

    Public Sub New(ByVal RessId As Integer, ByVal Bezeichnung As String, ByVal TypId As tpObjekttypId)
        m_RessourceId = RessId
        m_Bezeichnung = Bezeichnung
        m_TypId = TypId
    End Sub

    ''' <summary>
    ''' Sets Visible instead of the type id, so TypId keeps its base default here.
    ''' </summary>
    Public Sub New(ByVal RessId As Integer, ByVal Bezeichnung As String, ByVal Visible As Boolean)

        m_RessourceId = RessId
        m_Bezeichnung = Bezeichnung
        m_Visible = Visible
    End Sub

    ''' <summary>
    ''' Treats this object's own RessourceId as the group id and returns its direct members.
    ''' </summary>
    Public Overloads Function GetGruppe() As List(Of tpObjekt)
        Return GetGruppe(m_RessourceId)
    End Function

    ''' <summary>
    ''' Returns the TypId of the first matching row. With no row, or after an error has been shown
    ''' in a message box, the function ends without a Return and yields the enum's default value, so
    ''' callers cannot tell a missing object from one of that type.
    ''' </summary>
    Public Overloads Shared Function GetTypId(RessourceId As Integer) As tpObjekttypId
        Try
            Dim tmpTable As DataTable = tpConnect.SqlConnector.GetData("SELECT TypId FROM pm_Objekte WHERE RessourceId=" & RessourceId)
            If tmpTable.Rows.Count > 0 Then
                Return CType(tmpTable.Rows(0)("TypId"), tpObjekttypId)
            End If

        Catch ex As Exception
            MsgBox("#tpObjekttyp.GetTypeId# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
        End Try
    End Function

    ''' <summary>
    ''' Returns the objects whose RessourceId appears as GruppeSonId under the given GruppeDadID. An
    ''' empty list means no members; Nothing means the query failed and a message was shown.
    ''' </summary>
    Public Overloads Shared Function GetGruppe(GruppenId As Integer) As List(Of tpObjekt)
        Try
            Dim tmpListe As List(Of tpObjekt) = New List(Of tpObjekt)
            Dim tmpTable As DataTable = tpConnect.SqlConnector.GetData("SELECT * FROM pm_Objekte INNER JOIN pm_RessGruppen " & _
                                                                        " ON pm_Objekte.RessourceId=pm_RessGruppen.GruppeSonId" & _
                                                                        " WHERE  pm_RessGruppen.GruppeDadID = " & GruppenId)
            For Each tmpRow As DataRow In tmpTable.Rows
                Dim tmpObjekt As New tpObjekt()
                ' Null columns get fallbacks: id -1, SortId 999 and Farbe 16777215, which
                ' GetFarbeFürMaps treats as no stored color.
                tmpObjekt.RessourceId = UtilString.NZ(tmpRow("RessourceId"), -1)
                tmpObjekt.Bezeichnung = UtilString.NZ(tmpRow("Bezeichnung"), "")
                tmpObjekt.TypId = CType(UtilString.NZ(tmpRow("TypId"), -1), tpObjekttypId)
                tmpObjekt.SortId = UtilString.NZ(tmpRow("SortId"), 999)
                tmpObjekt.Farbe = CType(UtilString.NZ(tmpRow("Farbe"), 16777215), Integer)
                tmpObjekt.AngestelltenNr = CType(UtilString.NZ(tmpRow("AngestelltenNr"), -1), Integer)

                tmpListe.Add(tmpObjekt)
            Next

            Return tmpListe
        Catch ex As Exception
            MsgBox("#tpObjekttyp.GetGruppe# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Loads one object by id with more columns than the list loaders, including ProjektNr, and
    ''' returns Nothing when no row matches. There is no Try here, so database errors reach the
    ''' caller.
    ''' </summary>
    Public Overloads Shared Function GetObjekt(RessourceId As Integer) As tpObjekt
        Dim tmpObjekt As tpObjekt, tmpTable As DataTable
        tmpTable = tpConnect.SqlConnector.GetData("SELECT * FROM pm_Objekte WHERE RessourceID=" & RessourceId)
        If tmpTable.Rows.Count > 0 Then
            tmpObjekt = New tpObjekt
            ' Read without a null fallback, so this relies on RessourceID being set in the row.
            tmpObjekt.RessourceId = tmpTable.Rows(0)("RessourceID")
            tmpObjekt.Bezeichnung = UtilString.NZ(tmpTable.Rows(0)("Bezeichnung"))
            tmpObjekt.AngestelltenNr = CType(UtilString.NZ(tmpTable.Rows(0)("AngestelltenNr"), -1), Integer)
            tmpObjekt.Farbe = CType(UtilString.NZ(tmpTable.Rows(0)("Farbe"), 16777215), Integer)
            ' A null type falls back to 1 here, while GetGruppe uses -1 and GetObjekte uses 0.
            tmpObjekt.TypId = CType(UtilString.NZ(tmpTable.Rows(0)("TypID"), 1), tpObjekttypId)
            tmpObjekt.SortId = UtilString.NZ(tmpTable.Rows(0)("SortID"), 999)
            tmpObjekt.ProjektNr = UtilString.NZ(tmpTable.Rows(0)("ProjektNr"))
            Return tmpObjekt
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Passes the enum on as its Integer value to the overload that builds the query.
    ''' </summary>
    Public Overloads Shared Function GetObjekte(TypId As tpObjekttypId, Optional AktivEgal As Boolean = True) As List(Of tpObjekt)
        Return GetObjekte(CType(TypId, Integer), AktivEgal)
    End Function

    Public Overloads Shared Function GetObjekte(TypId As Integer, Optional AktivEgal As Boolean = True) As List(Of tpObjekt)
        Dim TypObjekt As tpObjekttyp, tmpObjekt As tpObjekt, tmpTable As DataTable
        Dim ObjekteListe As List(Of tpObjekt)
        Try
            TypObjekt = New tpObjekttyp(TypId)
            ObjekteListe = New List(Of tpObjekt)
            ' GetSqlFilter is appended directly after TypId, so its text must start with the
            ' comparison itself. The active clause is joined with AND, and rows come back in
            ' SortId order.
            tmpTable = tpConnect.SqlConnector.GetData("SELECT * FROM pm_Objekte WHERE TypId" & TypObjekt.GetSqlFilter() & " AND " & GetAktivEgalSqlWhere(AktivEgal) & " ORDER BY SortId")
            If tmpTable.Rows.Count > 0 Then
                For Each tmpRows As DataRow In tmpTable.Rows

                    tmpObjekt = New tpObjekt()
                    ' Only id, name, type and sort order are filled; null numeric columns become
                    ' 0.
                    tmpObjekt.RessourceId = UtilString.NZ(tmpRows("RessourceId"), 0)
                    tmpObjekt.Bezeichnung = UtilString.NZ(tmpRows("Bezeichnung"))
                    tmpObjekt.TypId = CType(UtilString.NZ(tmpRows("TypId"), 0), tpObjekttypId)
                    tmpObjekt.SortId = UtilString.NZ(tmpRows("SortId"), 0)
                    ObjekteListe.Add(tmpObjekt)
                Next
            End If

            Return ObjekteListe
        Catch ex As Exception
            MsgBox("#tpConnect:GetObjekte# " & vbNewLine & Err.Description, MsgBoxStyle.Critical, Nothing)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Yields a condition that can always follow AND. When AktivEgal is True, 1=1 keeps every row;
    ''' otherwise only rows with Aktiviert=1 pass. The surrounding spaces keep the clause from
    ''' running into the adjacent SQL text.
    ''' </summary>
    Public Shared Function GetAktivEgalSqlWhere(AktivEgal As Boolean) As String
        If (AktivEgal = True) Then
            Return " 1=1 "
        End If

        Return " Aktiviert=1 "
    End Function

    ''' <summary>
    ''' Reads GKalenderID for the object and passes it through NZ, so a null column comes back as
    ''' NZ's string default.
    ''' </summary>
    Public Shared Function GetKalenderIDToRessID(RessourceId As Integer) As String
        Return UtilString.NZ(tpConnect.SqlConnector.DLookUp("GKalenderID", "pm_Objekte", "RessourceID=" & RessourceId))
    End Function

    ''' <summary>
    ''' Detaches the object from its calendar. It first clears EventID on all of its bookings in
    ''' pm_RessourcenBelegung, then clears GKalenderID on the object. Errors are rethrown, so the
    ''' function either returns True or throws.
    ''' </summary>
    Public Shared Function GKalenderZuordnungEntfernen(RessourceId As Integer) As Boolean
        Try
            Dim tmpConnect As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand

            'EventId in den Terminen löschen
            tmpConnect.CommandText = "UPDATE pm_RessourcenBelegung SET EventID=NULL WHERE RessourceID=@RessourceID"
            tmpConnect.Parameters.AddWithValue("@RessourceID", RessourceId)
            tmpConnect.ExecuteNonQuery()

            'GKalenderID am Objekt löschen
            tmpConnect.CommandText = "UPDATE pm_Objekte SET GKalenderID=NULL WHERE RessourceID=@RessourceID"
            ' The same command is reused, so the @RessourceID parameter added above still applies
            ' to this statement.
            tmpConnect.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Holds HTML color strings for map display: backcolor for the fill and forecolor for the text
    ''' drawn on it.
    ''' </summary>
    Public Class MapsColorThema
        Public Property backcolor As String
        Public Property forecolor As String

    End Class

    ''' <summary>
    ''' Uses the stored Farbe when it holds a color. The values 0 and 16777215 count as unset, and
    ''' then a palette color is picked from the object's row position, so unset objects get
    ''' repeatable colors that differ between consecutive rows.
    ''' </summary>
    Public Function GetFarbeFürMaps() As MapsColorThema
        Dim tmpColorThema As MapsColorThema = New MapsColorThema
        Dim myColor As Color = Color.White

        If (Farbe = 0) OrElse (Farbe = 16777215) Then
            Dim tmpColorList As List(Of Color) = New List(Of Color)

            'Gesammte Liste der Farben laden
            Me.Load26RandomColors(tmpColorList)

            ' The row number is 1-based, so subtracting 1 gives a list index.
            Dim RandomId As Integer = GetUniqueRessourceNummer() - 1

            'Uniqe Ressoucren Nr 
            If RandomId > tmpColorList.Count - 1 Then
                ' Wraps indexes past the end back to the start, like a modulo. With 25 palette
                ' entries, row 30 gives index 29, and 29 - Floor(29/25)*25 = 4, which selects
                ' BlueViolet.
                RandomId = RandomId - (Math.Floor((RandomId / tmpColorList.Count)) * tmpColorList.Count)
            End If

            ' A row number of 0 gives -1, which leaves backcolor unset while forecolor is still
            ' computed for White.
            If (RandomId >= 0) Then
                myColor = tmpColorList(RandomId)
                tmpColorThema.backcolor = ColorTranslator.ToHtml(myColor)
            End If
        Else
            ' Farbe is stored as a Win32 color integer, which FromWin32 converts into a Color.
            myColor = ColorTranslator.FromWin32(Farbe)
            tmpColorThema.backcolor = ColorTranslator.ToHtml(myColor)
        End If
        ' Forecolor is black or white, whichever contrasts with the chosen background.
        tmpColorThema.forecolor = ColorTranslator.ToHtml(ContrastColor(myColor))
        Return tmpColorThema
    End Function

    ''' <summary>
    ''' Returns the object's 1-based position among all pm_Objekte rows ordered by RessourceID. Its
    ''' palette slot therefore shifts when rows with lower ids are added or removed.
    ''' </summary>
    Private Function GetUniqueRessourceNummer() As Integer
        Dim tmpConnect As System.Data.SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand

        tmpConnect.CommandText = " SELECT tmpObjekte.RowNr " & _
                                 " FROM " & _
                                  " (SELECT RessourceID, ROW_NUMBER() OVER(ORDER BY RessourceID ASC) AS RowNr " & _
                                    " FROM [pm_Objekte]) AS tmpObjekte " & _
                                  " WHERE tmpObjekte.RessourceID=@RessourceID "
        tmpConnect.Parameters.AddWithValue("@RessourceID", RessourceId)

        Return UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(tmpConnect))
    End Function

    'Kalenderfarben setzen
    Private Sub Load26RandomColors(ByRef ColorsList As List(Of Color))
        ColorsList.Add(System.Drawing.Color.MediumSlateBlue)
        ColorsList.Add(System.Drawing.Color.Tomato)
        ColorsList.Add(System.Drawing.Color.LimeGreen) 'Gruen lebhaft
        ColorsList.Add(System.Drawing.Color.DarkGray)
        ColorsList.Add(System.Drawing.Color.BlueViolet)
        ColorsList.Add(System.Drawing.Color.CornflowerBlue)
        ColorsList.Add(System.Drawing.Color.IndianRed) 'Rot blass 
        ColorsList.Add(System.Drawing.Color.DarkTurquoise)
        ColorsList.Add(System.Drawing.Color.MediumOrchid)
        ColorsList.Add(System.Drawing.Color.LightSeaGreen)
        ColorsList.Add(System.Drawing.Color.Orchid)
        ColorsList.Add(System.Drawing.Color.DarkOrange) 'Orange
        ColorsList.Add(System.Drawing.Color.ForestGreen) 'Gruen matt 
        ColorsList.Add(System.Drawing.Color.DarkRed)
        ColorsList.Add(System.Drawing.Color.Khaki) 'Gelb
        ColorsList.Add(System.Drawing.Color.LightCoral)
        ColorsList.Add(System.Drawing.Color.MediumSeaGreen)
        ColorsList.Add(System.Drawing.Color.SteelBlue)
        ColorsList.Add(System.Drawing.Color.Yellow)
        ColorsList.Add(System.Drawing.Color.Peru)
        ColorsList.Add(System.Drawing.Color.Magenta)
        ColorsList.Add(System.Drawing.Color.Cyan)
        ColorsList.Add(System.Drawing.Color.MediumPurple)
        ColorsList.Add(System.Drawing.Color.MediumAquamarine)
        ColorsList.Add(System.Drawing.Color.Maroon)

    End Sub

    ''' <summary>
    ''' Computes the darkness a = 1 - (0.299R + 0.587G + 0.114B)/255 and picks black text below 0.5,
    ''' white otherwise. For example, DarkRed (139,0,0) gives a ≈ 1 - 41.6/255 ≈ 0.84, so the text
    ''' is white; White gives a = 0, so the text is black.
    ''' </summary>
    Private Function ContrastColor(ByVal color As Color) As Color
        Dim d As Integer = 0

        ' Counting the perceptive luminance - human eye favors green color... 
        Dim a As Double = 1 - (0.299 * color.R + 0.587 * color.G + 0.114 * color.B) / 255

        If (a < 0.5) Then
            d = 0 ' bright colors - black font 
        Else
            d = 255 ' dark colors - white font 
        End If



        ' The three-argument overload builds an opaque gray from equal channels, which here is
        ' pure black or pure white.
        Return Color.FromArgb(d, d, d)
    End Function


End Class
