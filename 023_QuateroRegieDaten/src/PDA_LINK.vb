Imports System.Linq
Imports Quatero.Basis.Forms
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo

''' <summary>
''' Klasse für die Verlinkung der Pda betreffenden Aufträge.
''' Es können nur Daten verlinkt werden, die existieren.
''' </summary>
Public Class PDA_LINK

    Public Property ID As Integer
    ''' <summary>
    ''' Die Nummer der Pda, mit der die Daten verlinkt werden
    ''' </summary>
    Public Property PDA_Nummer As Integer
    ''' <summary>
    ''' Der Schlüssel zum Relationspartner
    ''' </summary>
    Public Property intKey As Integer
    Public Property AdrGruppe As Short
    ''' <summary>
    ''' Der Schlüssel zum Relationspartner
    ''' </summary>
    Public Property strKey As String
    ''' <summary>
    ''' Festlegung, was Pda verlinkt werden soll.
    ''' A = Artikel A
    ''' T = Textbaustein
    ''' K = Kunden (Debitor K 60)
    ''' M = Monteure (Debitor K 63)
    ''' V = wird sich im Namen verstehen Verkäuferdaten 
    ''' R = Regiebericht / Auftrag
    ''' S = Servicebericht
    ''' </summary>
    Public Property Art As Char
    ''' <summary>
    ''' Sollen die Daten dieser Gerätezeile auf ein PDA_Link-Sätzen im PDA aktualisiert werden?
    ''' </summary>
    Public Property DatenAufPDA As Boolean

    ''' <summary>
    ''' When True, the Lesen methods tell the user if no link was found.
    ''' </summary>
    Public Property MitMeldungen As Boolean = False

#Region "Routinen, die intern benötigt werden"


    ''' <summary>
    ''' ID and MitMeldungen are not reset here. Art starts as Char.MinValue, which matches no link
    ''' type.
    ''' </summary>
    Private Sub Init()
        PDA_Nummer = 0
        intKey = 0
        AdrGruppe = 0
        strKey = ""
        Art = Char.MinValue
        DatenAufPDA = False
    End Sub

    ''' <summary>
    ''' This reads only the first row, so the table must hold at least one row. ID is cast directly
    ''' and fails on a null value, while the other columns pass through NZ.
    ''' </summary>
    Private Sub FelderLesen(dt As DataTable)
        ID = CType(dt.Rows(0)("ID"), Int32)
        PDA_Nummer = UtilInt.NZ(dt.Rows(0)("PDA_Nummer"))
        intKey = UtilString.NZ(dt.Rows(0)("intKey"))
        AdrGruppe = UtilInt.NZ(dt.Rows(0)("AdrGruppe"))
        strKey = UtilString.NZ(dt.Rows(0)("strKey"))
        Art = UtilString.NZ(dt.Rows(0)("Art"))
        DatenAufPDA = UtilBool.NZ(dt.Rows(0)("DatenAufPDA"))
    End Sub


    ''' <summary>
    ''' Art is not written here, so each caller adds it before this call. Execute runs at the end,
    ''' so any field added after this call is never stored.
    ''' </summary>
    Private Sub FelderSchreiben(sql As Object)

        sql.AddFeldWithValue("PDA_Nummer", PDA_Nummer)
        sql.AddFeldWithValue("intKey", intKey)
        sql.AddFeldWithValue("AdrGruppe", AdrGruppe)
        sql.AddFeldWithValue("strKey", strKey)
        sql.AddFeldWithValue("DatenAufPDA", DatenAufPDA)
        sql.Execute()

    End Sub

    Private Sub Kopieren(VonGeräteNummer As Integer, DatenArt As String)

        ' This only inserts rows and never removes the device's existing links of that Art, so
        ' copying the same source twice adds the same keys twice. Only PDA_Nummer, intKey and Art
        ' are copied. AdrGruppe, strKey and DatenAufPDA take the column defaults.
        RegieAuftrag.SqlConnector.RunSql("INSERT INTO PDA_Link (PDA_Nummer,intKey,Art) " &
        " Select " & PDA_Nummer.ToString & " as PDA_Nummer, PDA_Link.intKey,'" & DatenArt & "' FROM PDA_Link WHERE PDA_Nummer=" & VonGeräteNummer & " AND Art='" & DatenArt & "'")
    End Sub

    ''' <summary>
    ''' Kopiert die Artikelverlinkung einer Pda von einer anderen.
    ''' Dabei wird die aktuelle Pdanummer mit den Verknüpfungen der benannten Pda gefüllt.
    ''' Somit sind die gleichen Artikel verlinkt.
    ''' </summary>
    ''' <param name="VonGeräteNummer">Pdanummer, von der die Verkknüfung kopiert werden soll.</param>
    Public Sub KopiereArtikel(VonGeräteNummer As Integer)

        ' "A" selects article links. The target is the device in PDA_Nummer, and the source is
        ' VonGeräteNummer.
        Kopieren(VonGeräteNummer, "A")

    End Sub

    ''' <summary>
    ''' Kopiert die Textbausteinverlinkung einer Pda von einer anderen.
    ''' Dabei wird die aktuelle Pdanummer mit den Verknüpfungen der benannten Pda gefüllt.
    ''' Somit sind die gleichen Textbausteine verlinkt.
    ''' </summary>
    ''' <param name="VonGeräteNummer">Pdanummer, von der die Verkknüfung kopiert werden soll.</param>
    Public Sub KopiereTextbausteine(VonGeräteNummer As Integer)

        Kopieren(VonGeräteNummer, "T")
    End Sub

    ''' <summary>
    ''' Kopiert die Adressverlinkung einer Pda von einer anderen.
    ''' Dabei wird die aktuelle Pdanummer mit den Verknüpfungen der benannten Pda gefüllt.
    ''' Somit sind die gleichen Adressen verlinkt.
    ''' </summary>
    ''' <param name="VonGeräteNummer">Pdanummer, von der die Verkknüfung kopiert werden soll.</param>
    Public Sub KopiereAdressen(VonGeräteNummer As Integer)

        ' Customer links are copied with Art 'K' only, whatever their AdrGruppe.
        Kopieren(VonGeräteNummer, "K")
    End Sub

    ''' <summary>
    ''' Kopiert die Personalverlinkung einer Pda von einer anderen.
    ''' Dabei wird die aktuelle Pdanummer mit den Verknüpfungen der benannten Pda gefüllt.
    ''' Somit sind die gleichen Personen verlinkt.
    ''' </summary>
    ''' <param name="VonGeräteNummer">Pdanummer, von der die Verkknüfung kopiert werden soll.</param>
    Public Sub KopierePersonal(VonGeräteNummer As Integer)

        ' This copies links with Art 'M'.
        Kopieren(VonGeräteNummer, "M")
    End Sub


    ''' <summary>
    ''' Löscht die Textbausteinverlinkung der Pdanummer.
    ''' </summary>
    ''' <param name="Alle">Wenn True, so werden alle Textbausteine entknüpft. Ansonsten gilt die Selektion nach einem Textbaustein.</param>
    Public Sub LöscheTextBausteine(Optional Alle As Boolean = False)
        ' The single delete compares intKey as a quoted value. The other link types compare it as
        ' a number.
        If Alle = False Then
            'Löschen eines Textbausteins
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                            " AND intKey='" & intKey & "' AND Art='T'")
        Else
            'Löschen aller Textbausteine

            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                            " AND Art='T'")

        End If

    End Sub

    ''' <summary>
    ''' Löscht die Autragsverlinkung der Pdanummer.
    ''' </summary>
    ''' <param name="Alle">Wenn True, so werden alle Aufträge entknüpft. Ansonsten gilt die Selektion nach einem Auftrag.</param>
    Public Sub LöscheAufträge(Optional Alle As Boolean = False)
        ' Errors from either statement are shown to the user and then swallowed, so the caller
        ' cannot tell whether the delete succeeded.
        Try
            ' Only the single-order delete also clears BearbeitungSperren in KleinteilKopf. With
            ' Alle the order locks stay as they are.
            If Alle = False Then
                'Löschen eines Auftrags
                RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                                " AND strKey='" & Replace(strKey, "'", "''") & "' AND Art='R'")


                '.... und geänderten Datensatz und den Bearbeitungsindikator wieder löschen
                RegieAuftrag.SqlConnector.RunSql("UpDate KleinteilKopf SET BearbeitungSperren=0" & _
                                                " WHERE Nummer='" & Replace(strKey, "'", "''") & "' AND BearbeitungSperren<>0")

            Else
                'Löschen aller Aufträge
                RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                                 " AND Art='R'")
            End If
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user.
            MsgBox("LöscheAufträge: " & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Löscht die Personalverlinkung der Pdanummer.
    ''' </summary>
    ''' <param name="Alle">Wenn True, so werden alle Personen entknüpft. Ansonsten gilt die Selektion nach einer Person.</param>
    Public Sub LöschePersonal(Optional Alle As Boolean = False)
        ' The single delete needs AdrGruppe 4. Deleting all removes every 'P' row of the device
        ' regardless of AdrGruppe.
        If Alle = False Then
            'Löschen einer Person
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                            " AND intKey=" & intKey & " AND AdrGruppe=" & 4 & " AND Art='P'")

        Else
            'Löschen aller Personen
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & " AND Art='P'")
        End If
    End Sub


    ''' <summary>
    ''' Löscht die Kundenverlinkung der Pdanummer.
    ''' </summary>
    ''' <param name="Alle">Wenn True, so werden alle Adressen entknüpft. Ansonsten gilt die Selektion nach einer Kunden.</param>
    Public Sub LöscheKunden(Optional Alle As Boolean = False)
        ' Deleting all removes every 'K' row of the device, whatever its AdrGruppe.
        If Alle = False Then
            'Löschen eines Kunden
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                            " AND intKey=" & intKey & " AND AdrGruppe=" & 1 & " AND Art='K'")
        Else
            'Löschen aller Kunden
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & " AND Art='K'")
        End If
    End Sub

    ''' <summary>
    ''' Löscht die Artikelverlinkungen der Pdanummer.
    ''' </summary>
    ''' <param name="Alle">Wenn True, so werden alle Artikel entknüpft. Ansonsten gilt die Selektion nach einem Artikel.</param>
    Public Sub LöscheArtikel(Optional Alle As Boolean = False)
        If Alle = False Then
            'Löschen eines Artikels
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & _
                                            " AND intKey=" & intKey & " AND Art='A'")
        Else
            'Löschen aller Artikel
            RegieAuftrag.SqlConnector.RunSql("Delete FROM PDA_LiNK WHERE PDA_Nummer=" & PDA_Nummer & " AND Art='A'")
        End If
    End Sub

    Public Sub LesenTextbausteine()
        Dim dt As DataTable

        dt = RegieAuftrag.SqlConnector.GetData("Select * FROM PDA_Link WHERE PDA_Nummer=" & PDA_Nummer & " AND intKey=" &
                intKey & " AND Art='T'")

        ' This only tests whether a matching row exists. No property is loaded from it.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If
        ' Without MitMeldungen, a missing link passes silently.
        If MitMeldungen Then
            EvrovanMsgBox.Show("Es wurden keine Daten zu der Gerätenummer gefunden: " & PDA_Nummer &
                            ", Textbausteine:" & intKey, EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub


    ''' <summary>
    '''Liest die Auftragsverlinkungsdaten einer Pdanummer
    ''' </summary>
    Public Sub LesenAuftrag()
        Dim dt As DataTable

        dt = RegieAuftrag.SqlConnector.GetData("Select * FROM PDA_Link WHERE PDA_Nummer=" & PDA_Nummer _
                                               & " AND strKey='" & Replace(strKey, "'", "''") & "' AND Art='R'")

        ' The order is matched on strKey, not intKey, with quotes doubled as in the write and
        ' delete methods.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If
        If MitMeldungen Then
            EvrovanMsgBox.Show("Es wurden keine Aufträge zu der Gerätenummer gefunden: " & PDA_Nummer &
                            ", Auftrag:" & strKey, EvrovanMsgBoxStyle.ButtonOKOnly)

        End If
    End Sub

    ''' <summary>
    ''' Liest die Monteurverlinkungsdaten einer Pdanummer
    ''' </summary>
    Public Sub LesenPersonal()
        Dim dt As DataTable

        dt = RegieAuftrag.SqlConnector.GetData("Select * FROM PDA_Link WHERE PDA_Nummer=" & PDA_Nummer &
                " AND AdrGruppe=" & 4 & " AND intKey=" & intKey & " AND Art='P'")

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If
        If MitMeldungen Then
            EvrovanMsgBox.Show("Es wurden keine Daten zu der Gerätenummer gefunden: " & PDA_Nummer &
                            ", Adresse:" & intKey, EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    ''' <summary>
    ''' Liest die Kundenverlinkungsdaten einer Pdanummer
    ''' </summary>
    Public Sub LesenKunden()
        Dim dt As DataTable

        dt = RegieAuftrag.SqlConnector.GetData("Select * FROM PDA_Link WHERE PDA_Nummer=" & PDA_Nummer & " AND AdrGruppe=" &
                1 & " AND intKey=" & intKey & " AND Art='K'")

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If
        If MitMeldungen Then
            EvrovanMsgBox.Show("Es wurden keine Daten zu der Gerätenummer gefunden: " & PDA_Nummer &
                            ", Adresse:" & intKey, EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub

    ''' <summary>
    ''' Liest die Artikelverlinkungsdaten einer Pdanummer
    ''' </summary>
    Public Sub LesenArtikel()
        Dim dt As DataTable

        dt = RegieAuftrag.SqlConnector.GetData("Select * FROM PDA_Link WHERE PDA_Nummer=" & PDA_Nummer &
                " AND intKey=" & intKey & " AND Art='A'")

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If
        If MitMeldungen Then
            EvrovanMsgBox.Show("Es wurden keine Daten zu der Gerätenummer gefunden: " & PDA_Nummer &
                            ", ArtikelID:" & intKey, EvrovanMsgBoxStyle.ButtonOKOnly)

        End If
    End Sub


    Public Sub SchreibeAuftrag()
        Dim sql As Object

        ' Only this write method skips the write when the device number counts as empty to
        ' UtilInt.NumLeer. The other Schreiben methods write whatever PDA_Nummer holds.
        If Not UtilInt.NumLeer(PDA_Nummer) Then
            'Es ist eine Pdanummer auch verlinkt.

            'Ist schon ein PDA_Link Satz angelegt. ?
            If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("PDA_Nummer", "PDA_Link",
                "PDA_Nummer=" & PDA_Nummer & " AND strKey='" & Replace(strKey, "'", "''") & "' AND Art='R'")) Then
                ' The insert takes its values from the fields added below and in FelderSchreiben.
                sql = New SqlShortInsert("PDA_Link")
            Else
                ' strKey is a text key, so single quotes are doubled before it goes into the SQL
                ' text. For example, AB'1 becomes 'AB''1'.
                sql = New SqlShortUpdate("PDA_Link", "PDA_Nummer=" & PDA_Nummer & " AND strKey='" & Replace(strKey, "'", "''") & "' AND Art='R'")
            End If
            sql.AddFeldWithValue("Art", "R")
            FelderSchreiben(sql)

        End If
    End Sub

    Public Sub SchreibenKunden()
        Dim sql As Object

        ' The lookup, the update and LöscheKunden all match AdrGruppe 1, but FelderSchreiben
        ' stores the AdrGruppe property. A row written with another AdrGruppe is not found by them
        ' later.
        If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("PDA_Nummer", "PDA_Link", "PDA_Nummer=" & PDA_Nummer &
            " AND AdrGruppe=" & 1 & " AND intKey=" & intKey & " AND Art='K'")) Then
            sql = New SqlShortInsert("PDA_Link")
        Else
            sql = New SqlShortUpdate("PDA_Link", "PDA_Nummer=" & PDA_Nummer & " AND intKey=" & intKey &
            " AND Art='K' AND AdrGruppe=" & 1)
        End If

        ' Art has to be added before FelderSchreiben, because that call executes the statement.
        sql.AddFeldWithValue("Art", "K")
        FelderSchreiben(sql)

    End Sub

    Public Sub SchreibenPersonal()
        Dim sql As Object

        ' Personal links here use Art 'P' with AdrGruppe 4. The lookup, the update, LesenPersonal
        ' and LöschePersonal all match on both values.
        If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("PDA_Nummer", "PDA_Link", "PDA_Nummer=" & PDA_Nummer & " AND AdrGruppe=" &
            4 & " AND intKey=" & intKey & " AND Art='P'")) Then
            sql = New SqlShortInsert("PDA_Link")
        Else
            sql = New SqlShortUpdate("PDA_Link", "PDA_Nummer=" & PDA_Nummer & " AND intKey=" & intKey &
            " AND Art='P' AND AdrGruppe=" & 4)
        End If
        sql.AddFeldWithValue("Art", "P")
        FelderSchreiben(sql)

    End Sub

    Public Sub SchreibenArtikel()
        Dim sql As Object

        If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("PDA_Nummer", "PDA_Link", "PDA_Nummer=" & PDA_Nummer &
            " AND intKey=" & intKey & " AND Art='A'")) Then
            sql = New SqlShortInsert("PDA_Link")
        Else
            sql = New SqlShortUpdate("PDA_Link", "PDA_Nummer=" & PDA_Nummer & " AND intKey=" & intKey & " AND Art='A'")
        End If
        sql.AddFeldWithValue("Art", "A")
        FelderSchreiben(sql)


    End Sub

    Public Sub SchreibenTextBausteine()
        Dim sql As Object


        If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("PDA_Nummer", "PDA_Link",
            "PDA_Nummer=" & PDA_Nummer & " AND intKey=" & intKey & " AND Art='T'")) Then
            sql = New SqlShortInsert("PDA_Link")
        Else
            sql = New SqlShortUpdate("PDA_Link", "PDA_Nummer=" & PDA_Nummer & " AND intKey=" & intKey & " AND Art='T'")
        End If
        sql.AddFeldWithValue("Art", "T")
        FelderSchreiben(sql)

    End Sub


#End Region

    ''' <summary>
    ''' Init runs first, so every other key starts empty and only the device number is set.
    ''' </summary>
    Public Sub New(GeräteNummer As Integer)
        Init()
        PDA_Nummer = GeräteNummer
    End Sub


End Class
