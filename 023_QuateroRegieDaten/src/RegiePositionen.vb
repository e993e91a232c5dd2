' Reads, counts, deletes and recalculates the rows of table KleinteilElemente that belong to one
' head number (VorgangsNummer), with every query going through RegieAuftrag.SqlConnector. A
' constructor fixes the head number, the calculation kind and the price column, and creates the
' single Positionsdaten object held in Positionen. The read methods fill that object, and its
' current ID or LaufendeNummer then serves as the cursor for the next or previous query. Errors
' are shown in a message box and reported to the caller as False or Nothing.
Option Strict Off
Option Explicit On

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Public Class RegiePositionen
    Private m_Auftrag As Auftragsdaten
    ''' <summary>
    ''' Column name that is inserted unquoted into the Tabelle_ABA_Online queries under the alias
    ''' Preis; only the first two constructors set it.
    ''' </summary>
    Private m_PreisFeld As String
    ''' <summary>
    ''' Calculation kind: "L" makes EKAusVKBerechnen derive Ek from Vk1, "Z" from Vk2, and any other
    ''' value leaves Ek unchanged.
    ''' </summary>
    Private m_Kalkulation As String

    Public Property Positionen As Positionsdaten
    Public Property VorgangsNummer As String
    Public Property LaufendeNummer As Long
    Public Property Zähler As Long
    ''' <summary>
    ''' Init sets this to 0, and the ReadRandom queries select the row by this ID.
    ''' </summary>
    Private Property PositionsID As Long

    ''' <summary>
    ''' Doubles single quotes so that a value can sit inside a quoted SQL literal, e.g. A'B becomes
    ''' A''B.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Without a head number it deletes nothing. With Alle False only the row whose LaufendeNummer
    ''' equals this object's LaufendeNummer property is removed; with True every row of the head
    ''' number is removed.
    ''' </summary>
    Public Sub Löschen(Optional ByVal Alle As Boolean = False)

        If Basis.Datentypen.UtilString.IsStringLeer(VorgangsNummer) Then
            EvrovanMsgBox.Show("Löschen der Positionen nicht möglich - keine Vorgangsnummer angegeben", EvrovanMsgBoxStyle.PictureCritical)
            Exit Sub
        End If

        Dim Sql As String = "DELETE FROM KleinteilElemente WHERE KopfNummer='" & SqlText(VorgangsNummer) & "'"
        If Alle = False Then
            RegieAuftrag.SqlConnector.RunSql(Sql & " AND LaufendeNummer=" & LaufendeNummer)
        Else
            RegieAuftrag.SqlConnector.RunSql(Sql)
        End If
    End Sub


    ''' <summary>
    ''' NZ turns a null count into 0. A failed query also returns 0, and the exception text is shown
    ''' only in debug mode.
    ''' </summary>
    Public Function GetAnzahlPositionen() As Integer
        Dim rv As Integer = 0
        Try
            rv = UtilInt.NZ(RegieAuftrag.SqlConnector.DCount("LaufendeNummer", "KleinteilElemente",
                                                "KopfNummer='" & SqlText(VorgangsNummer) & "'"), 0)
        Catch ex As Exception
            If Basis.App.IsDebug Then MsgBox(ex.ToString)
        End Try
        Return rv
    End Function
    ''' <summary>
    ''' Builds a single-row query chosen by Art and returns an editable result. First and Last order
    ''' by LaufendeNummer, but Next and Prev step by ID relative to Positionen.ID. An Art value not
    ''' listed below runs the Top 1 query with no WHERE clause.
    ''' </summary>
    Public Function GetRegiePositionenRE(ByVal Art As RegieAuftrag.LeseArt) _
            As SqlConnectResult
        Dim Sql As String
        Try
            Sql = "SELECT Top 1 * FROM KleinteilElemente"
            Select Case Art
                Case RegieAuftrag.LeseArt.ReadFirst
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' ORDER BY LaufendeNummer;"
                Case RegieAuftrag.LeseArt.ReadNext
                    ' For example, with Positionen.ID 17, this returns the row of the same head
                    ' number with the smallest ID above 17.
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND ID>" &
                          UtilInt.NZ(Positionen.ID, 0) & " ORDER BY ID;"
                Case RegieAuftrag.LeseArt.ReadPrev
                    Sql = Sql & _
                        " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND ID<" & UtilInt.NZ(Positionen.ID) & _
                        " ORDER BY ID DESC;"
                Case RegieAuftrag.LeseArt.ReadLast
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' ORDER BY LaufendeNummer DESC;"
                Case RegieAuftrag.LeseArt.ReadRandom
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND ID=" & UtilInt.NZ(PositionsID) & ";"
                Case RegieAuftrag.LeseArt.Tabelle_ABA_Online
                    ' Returns all rows of the head number rather than one, with the configured
                    ' price column exposed as Preis.
                    Sql = "SELECT PositionsNummer, Stueck, BestellNummer,Text1,Text2,Text3, " & m_PreisFeld & _
                          " as Preis, LaufendeNummer, ID, KopfNummer, Kennziffer, Artikelnummer, Langtext, ArtikelIdent,HKZ, Mengeneinheit FROM KleinteilElemente"
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' ORDER BY LaufendeNummer;"
            End Select

            Dim res As SqlConnectResult = RegieAuftrag.SqlConnector.GetDataEdit(Sql)
            Return res
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same selection as GetRegiePositionenRE, but it returns a read-only DataTable, and Next and
    ''' Prev step by LaufendeNummer. For example, with Positionen.LaufendeNummer 3, ReadPrev yields
    ''' the row numbered below 3 with the highest number, normally 2.
    ''' </summary>
    Public Function GetRegiePositionenDT(ByVal Art As RegieAuftrag.LeseArt) As DataTable
        Dim Sql As String
        Try
            Sql = "SELECT Top 1 * FROM KleinteilElemente"
            Select Case Art
                Case RegieAuftrag.LeseArt.ReadFirst
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' ORDER BY LaufendeNummer;"
                Case RegieAuftrag.LeseArt.ReadNext
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND LaufendeNummer>" & UtilInt.NZ(Positionen.LaufendeNummer) & " ORDER BY LaufendeNummer;"
                Case RegieAuftrag.LeseArt.ReadPrev
                    Sql = Sql & _
                        " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND LaufendeNummer<" & UtilInt.NZ(Positionen.LaufendeNummer) & _
                        " ORDER BY LaufendeNummer DESC;"
                Case RegieAuftrag.LeseArt.ReadLast
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' ORDER BY LaufendeNummer DESC;"
                Case RegieAuftrag.LeseArt.ReadRandom
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND ID=" & PositionsID & ";"
                Case RegieAuftrag.LeseArt.Tabelle_ABA_Online
                    ' Selects fewer columns than the editable variant.
                    Sql = "SELECT PositionsNummer, Stueck, BestellNummer,Text1,Text2, " & m_PreisFeld & _
                          " as Preis, LaufendeNummer, ID FROM KleinteilElemente"
                    Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' ORDER BY LaufendeNummer;"
            End Select

            Dim Tbl As DataTable
            Tbl = RegieAuftrag.SqlConnector.GetData(Sql)
            Return Tbl
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Filters on this object's LaufendeNummer property, not on Positionen's, and returns whatever
    ''' Positionen.DatenLesen reports for the loaded table.
    ''' </summary>
    Public Function LeseMitLaufendeNummer() As Boolean
        Try
            Dim Sql As String
            Sql = "SELECT Top 1 * FROM KleinteilElemente"
            Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND LaufendeNummer=" & LaufendeNummer & " ORDER BY LaufendeNummer;"


            Dim Tbl As DataTable
            Tbl = RegieAuftrag.SqlConnector.GetData(Sql)
            Return Positionen.DatenLesen(Tbl)
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function
    Public Function LeseMitZähler() As Boolean
        Try
            Dim Sql As String
            Sql = "SELECT Top 1 * FROM KleinteilElemente"
            ' Same as LeseMitLaufendeNummer, but the row is selected by the Zähler property.
            Sql = Sql & " WHERE KopfNummer='" & SqlText(VorgangsNummer) & "' AND Zähler=" & Zähler & " ORDER BY Zähler;"


            Dim Tbl As DataTable
            Tbl = RegieAuftrag.SqlConnector.GetData(Sql)
            Return Positionen.DatenLesen(Tbl)
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Example with kind "L": Vk1 120 and Multi 1.5 give Ek 80, and if Multi is empty, Ek becomes
    ''' 120. An empty sale price leaves Ek as it was. Afterwards the factors are recomputed from the
    ''' new Ek.
    ''' </summary>
    Public Sub EKAusVKBerechnen()
        Try
            If m_Kalkulation = "L" Then
                If Not UtilDouble.NumLeer(Positionen.Vk1) Then
                    If Not UtilDouble.NumLeer(Positionen.Multi) Then
                        Positionen.Ek = Positionen.Vk1 / Positionen.Multi
                    Else
                        Positionen.Ek = Positionen.Vk1
                    End If
                End If
            End If
            If m_Kalkulation = "Z" Then
                If Not UtilDouble.NumLeer(Positionen.Vk2) Then
                    If Not UtilDouble.NumLeer(Positionen.MultiZuschlag) Then
                        Positionen.Ek = Positionen.Vk2 / Positionen.MultiZuschlag
                    Else
                        Positionen.Ek = Positionen.Vk2
                    End If
                End If
            End If
            ' Recomputing here keeps Multi and MultiZuschlag consistent with the Ek just set.
            MultiAusEkVKBerechnen()
        Catch ex As Exception
            MsgBox("BestellNr. " & UtilString.NZ(Positionen.BestellNummer) & " Fehler bei Positions EK Berechnung:" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Derives each factor as sale price divided by Ek, e.g. Vk2 100 over Ek 80 gives MultiZuschlag
    ''' 1.25. When NumLeer reports either value as empty, the factor is set to 1.
    ''' </summary>
    Public Sub MultiAusEkVKBerechnen()
        Try
            If Not UtilDouble.NumLeer(Positionen.Vk1) AndAlso _
                Not UtilDouble.NumLeer(Positionen.Ek) Then
                Positionen.Multi = Positionen.Vk1 / Positionen.Ek
            Else
                Positionen.Multi = 1
            End If
            If Not UtilDouble.NumLeer(Positionen.Vk2) AndAlso _
                Not UtilDouble.NumLeer(Positionen.Ek) Then
                Positionen.MultiZuschlag = Positionen.Vk2 / Positionen.Ek
            Else
                Positionen.MultiZuschlag = 1
            End If
        Catch ex As Exception
            MsgBox("BestellNr. " & UtilString.NZ(Positionen.BestellNummer) & " Fehler bei Positions Multi Berechnung:" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the DataTable query for Art and loads the result into Positionen. A Nothing table,
    ''' which GetRegiePositionenDT returns after catching an error, yields False.
    ''' </summary>
    Public Function PositionenLesen(ByVal Art As RegieAuftrag.LeseArt) As Boolean
        Try
            Dim Tbl As DataTable = GetRegiePositionenDT(Art)
            If Tbl Is Nothing Then Return False
            Return Positionen.DatenLesen(Tbl)

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Every constructor calls this last, so LaufendeNummer starts at 1 and PositionsID at 0.
    ''' </summary>
    Private Sub Init()
        LaufendeNummer = 1
        PositionsID = 0
    End Sub

    Public Sub New(ByVal Auftrag As Auftragsdaten, Optional ByVal PositionenFürTermin As String = "")
        ' Head number, calculation kind and price column are all taken from the order data.
        m_Auftrag = Auftrag
        m_Kalkulation = m_Auftrag.KalkulationsArt
        VorgangsNummer = m_Auftrag.Nummer
        m_PreisFeld = m_Auftrag.Get_PreisFeld
        ' Created only after VorgangsNummer is set, so the position data receives the head number.
        Positionen = New Positionsdaten(VorgangsNummer, m_Auftrag.KalkulationsArt)
        Init()
    End Sub

    ''' <summary>
    ''' Für den ABAOnline 
    ''' </summary>
    Public Sub New(ByVal Vorgang As String, ByVal Kalkulation As String, ByVal PreisFeldAusTabelle As String)
        ' Used without order data. The caller supplies the price column directly.
        VorgangsNummer = Vorgang
        m_PreisFeld = PreisFeldAusTabelle
        m_Kalkulation = Kalkulation
        Positionen = New Positionsdaten(VorgangsNummer, m_Kalkulation)
        Init()
    End Sub

    Public Sub New(ByVal Vorgang As String)
        ' Defaults to calculation kind "L" and sets no price column.
        VorgangsNummer = Vorgang
        m_Kalkulation = "L"
        Positionen = New Positionsdaten(VorgangsNummer, m_Kalkulation)
        Init()
    End Sub

    ''' <summary>
    ''' No head number is set, so VorgangsNummer must be assigned before any query. Löschen refuses
    ''' to run until it is.
    ''' </summary>
    Public Sub New()
        m_Kalkulation = "L"
        Positionen = New Positionsdaten(VorgangsNummer, m_Kalkulation)
        Init()
    End Sub
End Class
