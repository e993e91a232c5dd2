Option Compare Text
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Extensions
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Forms
Public Class MakroBearbeitungWinform

    ''' <summary>
    ''' Decides in MakroElemente_Schreiben whether the line at ZeilenNummer is updated or a new line
    ''' is inserted at that number.
    ''' </summary>
    Public Enum SchreibModus
        Update = 1
        AddNew = 2
    End Enum

    ''' <summary>
    ''' Single-bit flags tested against the VKZ column with And, and S_BO combines S_O and S_B into
    ''' 6. In the totals, an S_B line starts a multiplied block and an S_E line ends it.
    ''' </summary>
    Public Const S_E As Short = 1
    Public Const S_O As Short = 2
    Public Const S_B As Short = 4
    Public Const S_BO As Short = S_O + S_B
    Public Const S_V As Short = 8
    Public Const S_A As Short = 16
    Public Const S_P As Short = 32
    Public Const S_L As Short = 64
    Public Const S_I As Short = 128
    Public Const S_D As Short = 256
    Public Const S_F As Short = 512
    Public Const S_K As Short = 1024
    Public Const S_U As Short = 2048

    ''' <summary>
    ''' File name stored by MakroBildZuweisen; it can be set only through the write-only BildDatei
    ''' property.
    ''' </summary>
    Private m_BildDatei As String
    ''' <summary>
    ''' Filled by the constructor and used to select this program's rows from ArtikelUGS in
    ''' Makro_UGSDatenLesen.
    ''' </summary>
    Private m_ProgID As String
    ''' <summary>
    ''' Hkz and BestellNr identify the article placed into a line and are written to the Haendler
    ''' and ArtikelNr columns. They are separate from MakroHkz and MakroNummer, which key the macro
    ''' itself.
    ''' </summary>
    Public Property Hkz As String
    Public Property BestellNr As String
    Public Property ZeilenNummer As Long

    ''' <summary>
    ''' Written only by MakroKopfAnlegen, into the IDENT column of the macro's first line.
    ''' </summary>
    Public Property Ident As Long
    Public Property MakroNummer As String
    Public Property MakroHkz As String
    Public Property MakroBezeichnung01 As String
    Public Property MakroBezeichnung02 As String

    Public WriteOnly Property BildDatei() As String
        Set(ByVal Value As String)
            m_BildDatei = Value
        End Set
    End Property

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal, e.g. ab'c becomes
    ''' ab''c. All string keys in this class pass through here; numbers are joined into the SQL
    ''' directly.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Richtung "Hoch" swaps the current line with the one above it, "Runter" swaps it with the one
    ''' below, and "Lücke" opens a free number. Any other value does nothing. ZeilenNummer itself is
    ''' not changed, so the caller has to follow the moved line.
    ''' </summary>
    Public Sub MakroElemente_Verschieben(ByVal Richtung As String, ByVal grd As Controls.EvrovanDataGridView)

        Dim sSQL As String

        If Richtung = "Hoch" Then

            If ZeilenNummer > 1 Then
                'ZeilenNummer in 9999 umwandeln
                sSQL = _
                    "UPDATE ArtikelMakros SET ZeilenNummer=9999 WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & _
                    SqlText(MakroNummer) & "' AND ZeilenNummer=" & ZeilenNummer
                ' The row is parked at 9999 first. Setting it straight to n-1 would leave two rows
                ' at n-1, and the last update could not tell them apart. For n=3: 3 becomes 9999,
                ' 2 becomes 3, then 9999 becomes 2. This relies on no line already holding 9999.
                Artikel_GlobalVar.SqlConnector.RunSql(sSQL)
                'Zeilennumemr des vorhergehendes um 1 hochsetzen
                sSQL = _
                    "UPDATE ArtikelMakros SET ZeilenNummer=" & ZeilenNummer & " WHERE HKZ='" & SqlText(MakroHkz) & _
                    "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND  ZeilenNummer=" & ZeilenNummer - 1

                Artikel_GlobalVar.SqlConnector.RunSql(sSQL)
                '9999 in vorhergehende ZeilenNummer umwandeln
                sSQL = _
                    "UPDATE ArtikelMakros SET ZeilenNummer=" & ZeilenNummer - 1 & " WHERE HKZ='" & SqlText(MakroHkz) & _
                    "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer=9999"

                Artikel_GlobalVar.SqlConnector.RunSql(sSQL)
            Else
                EvrovanMsgBox.Show("Anfang erreicht", EvrovanMsgBoxStyle.ButtonOKOnly)
            End If
        ElseIf Richtung = "Runter" Then

            ' DMax returns the highest line number of the macro, and NZ turns an empty macro into
            ' 0, so nothing moves. The swap targets n+1, so the next line is expected to carry
            ' exactly that number.
            If Datentypen.UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DMax _
                    ("ZeilenNummer", "ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'"), _
                    0) > ZeilenNummer Then

                'ZeilenNummer in 9999 umwandeln
                sSQL = _
                    "UPDATE ArtikelMakros SET ZeilenNummer=9999 WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & _
                    SqlText(MakroNummer) & "' AND ZeilenNummer=" & ZeilenNummer
                ' Same three-step swap in the other direction: for n=3, 3 becomes 9999, 4 becomes
                ' 3, then 9999 becomes 4.
                Artikel_GlobalVar.SqlConnector.RunSql(sSQL)

                'Zeilennumemr des nachfolgendes um 1 herabsetzen
                sSQL = _
                    "UPDATE ArtikelMakros SET ZeilenNummer=" & ZeilenNummer & " WHERE  HKZ='" & SqlText(MakroHkz) & _
                    "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer=" & ZeilenNummer + 1

                Artikel_GlobalVar.SqlConnector.RunSql(sSQL)

                '9999 in nachfolgende ZeilenNummer umwandeln
                sSQL = _
                    "UPDATE ArtikelMakros SET ZeilenNummer=" & ZeilenNummer + 1 & " WHERE  HKZ='" & SqlText(MakroHkz) & _
                    "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer=9999"

                Artikel_GlobalVar.SqlConnector.RunSql(sSQL)
            Else
                EvrovanMsgBox.Show("Ende erreicht", EvrovanMsgBoxStyle.ButtonOKOnly)

            End If
        ElseIf Richtung = "Lücke" Then

            ' Every line from n upward shifts by one, e.g. 3,4,5 become 4,5,6, which leaves number
            ' 3 free for an insert at ZeilenNummer.
            sSQL = _
                "UPDATE ArtikelMakros SET ZeilenNummer=ZeilenNummer+1 WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) _
                & "' AND Zeilennummer>=" & ZeilenNummer

            Artikel_GlobalVar.SqlConnector.RunSql(sSQL)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the macro has exactly one line and that line at ZeilenNummer has an
    ''' empty ArtikelNr. That matches the state left by MakroKopfAnlegen before any article is
    ''' written.
    ''' </summary>
    Public Function NurEineZeileDaUndKeineBestellNummer() As Boolean

        Dim nAnzahl As Integer

        nAnzahl = Datentypen.UtilInt.NZ _
            (Artikel_GlobalVar.SqlConnector.DCount("MakroNummer", "ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'"), 0)

        If nAnzahl = 1 Then
            If Datentypen.UtilString.IsStringLeer _
                (Artikel_GlobalVar.SqlConnector.DLookUp _
                    ("ArtikelNr", "ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer=" & ZeilenNummer)) = True Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Creates the macro only when no line with this HKZ and MakroNummer exists. It inserts a line
    ''' at ZeilenNummer with the texts but no article, then a header row with zero count, price,
    ''' group and type. Returns True on creation, or False after a message if the number is taken.
    ''' </summary>
    Public Function MakroKopfAnlegen() As Boolean

        Dim bReturn As Boolean = False

        If Datentypen.UtilString.IsStringLeer _
            (Artikel_GlobalVar.SqlConnector.DLookUp _
                ("MakroNummer", "ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'")) = True Then


            Dim SqlUpdate As New SqlShortInsert("ArtikelMakros")

            SqlUpdate.AddFeldWithValue("IDENT", Datentypen.UtilInt.NZ(Ident, 0))
            SqlUpdate.AddFeldWithValue("HKZ", MakroHkz)
            SqlUpdate.AddFeldWithValue("ZeilenNummer", ZeilenNummer)
            SqlUpdate.AddFeldWithValue("MakroNummer", MakroNummer)
            SqlUpdate.AddFeldWithValue("Text", MakroBezeichnung01)
            SqlUpdate.AddFeldWithValue("Text2", MakroBezeichnung02)
            SqlUpdate.AddFeldWithValue("Setmerker", "L")
            SqlUpdate.AddFeldWithValue("Menge", 1)

            SqlUpdate.Execute()

            '********************************************
            'Sätze in ArtikelMakro_Kopf schreiben
            '*********************************************
            Dim SqlMakroKopfUpdate As New SqlShortInsert("ArtikelMakro_Kopf")
            SqlMakroKopfUpdate.AddFeldWithValue("HKZ", MakroHkz)
            SqlMakroKopfUpdate.AddFeldWithValue("MakroNummer", MakroNummer)
            ' The header name joins both texts with a space, so "Kasten" and Nothing give "Kasten
            ' " with a trailing space.
            Dim sBezeichnung As String = Datentypen.UtilString.NZ(MakroBezeichnung01, "") & " " & Datentypen.UtilString.NZ(MakroBezeichnung02, "")
            SqlMakroKopfUpdate.AddFeldWithValue("Bezeichnung", sBezeichnung)

            SqlMakroKopfUpdate.AddFeldWithValue("AnzahlArtikel", 0)
            SqlMakroKopfUpdate.AddFeldWithValue("Gesamtpreis", 0)
            SqlMakroKopfUpdate.AddFeldWithValue("FuerOnlineZulassen", 1)

            SqlMakroKopfUpdate.AddFeldWithValue("Gruppe", 0)

            SqlMakroKopfUpdate.AddFeldWithValue("Typ", 0)

            SqlMakroKopfUpdate.Execute()

            bReturn = True
        Else
            EvrovanMsgBox.Show("Es existiert bereits ein Makro mit dieser Nummer", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

        Return bReturn

    End Function

    Public Sub MakroKopfBearbeiten()
        'MakroBezeichnung schreiben
        Dim SqlUpdate As New SqlShortUpdate("ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'")
        SqlUpdate.AddFeldWithValue("Text", MakroBezeichnung01)
        SqlUpdate.AddFeldWithValue("Text2", MakroBezeichnung02)
        SqlUpdate.Execute()

        '********************************************
        'Sätze in ArtikelMakro_Kopf schreiben
        '*********************************************
        Dim SqlMakroKopfUpdate As New SqlShortUpdate("ArtikelMakro_Kopf", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'")
        Dim sBezeichnung As String = Datentypen.UtilString.NZ(MakroBezeichnung01, "") & " " & Datentypen.UtilString.NZ(MakroBezeichnung02, "")
        SqlMakroKopfUpdate.AddFeldWithValue("Bezeichnung", Datentypen.UtilString.NZ(sBezeichnung, ""))

        SqlMakroKopfUpdate.Execute()

    End Sub

    ''' <summary>
    ''' Looks up the article given by Hkz and BestellNr, derives Kennziffer, Kennung, Ident and
    ''' Matchcode from it, then updates or inserts the line at ZeilenNummer.
    ''' </summary>
    Public Sub MakroElemente_Schreiben(ByVal Modus As SchreibModus)

        Dim sTabelle As String
        Dim sKennziffer As String
        Dim nKennung As Integer
        Dim sMatchcode As String
        Dim lIdent As Long

        Dim article As New ArtikelSatzVerarbeiten
        sKennziffer = "AP"
        article.HKZ = Hkz
        article.BestellNr = BestellNr

        article.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel
        ' A result above 0 means the search found at least one match, and ReadFirst then loads the
        ' first one into m_ArtikelSatz.
        If (article.OpenTabelleForBestellNummerSuche("=") > 0) Then

            article.ReadFirst()
            nKennung = Datentypen.UtilString.NZ((DirectCast(article.m_ArtikelSatz, Sätze.ArtikelSatzDefinition)).KZ)
            lIdent = (DirectCast(article.m_ArtikelSatz, Sätze.ArtikelSatzDefinition)).ArtikelID
            ' KZ 60 maps to "LP", 70 maps to "ZU", and any other value keeps "AP".
            If Datentypen.UtilInt.NZ(nKennung, 0) = 60 Then
                sKennziffer = "LP"
            ElseIf Datentypen.UtilInt.NZ(nKennung, 0) = 70 Then
                sKennziffer = "ZU"
            End If

            sMatchcode = Datentypen.UtilString.NZ((DirectCast(article.m_ArtikelSatz, Sätze.ArtikelSatzDefinition)).Matchcode)
        Else
            ' With no matching article the line is still written with BestellNr, but with zero
            ' Ident and Kennung and an empty Kennziffer and Matchcode.
            lIdent = 0
            sKennziffer = "AP"
            nKennung = 0
            sMatchcode = ""
            sKennziffer = ""

        End If

        sTabelle = "ArtikelMakros"

        If (Modus = SchreibModus.Update) Or ZeilenNummer = 1 Then
            Dim SqlUpdate As New SqlShortUpdate("ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer=" & ZeilenNummer)

            SqlUpdate.AddFeldWithValue("Haendler", Hkz)
            SqlUpdate.AddFeldWithValue("ArtikelNr", BestellNr)
            SqlUpdate.AddFeldWithValue("Kennziffer", sKennziffer)
            SqlUpdate.AddFeldWithValue("Kennung", nKennung)
            SqlUpdate.AddFeldWithValue("Ident", lIdent)
            SqlUpdate.AddFeldWithValue("Matchcode", sMatchcode)
            SqlUpdate.Execute()

            If Modus = SchreibModus.AddNew And ZeilenNummer = 1 Then ZeilenNummer = 2
        ElseIf Modus = SchreibModus.AddNew Then


            ' This insert writes no Text or Text2. Those are set on line creation only by
            ' MakroKopfAnlegen and MakroSQLDatenAufbereiten.
            Dim SqlUpdate As New SqlShortInsert("ArtikelMakros")

            SqlUpdate.AddFeldWithValue("Ident", lIdent)
            SqlUpdate.AddFeldWithValue("HKZ", MakroHkz)
            SqlUpdate.AddFeldWithValue("MakroNummer", MakroNummer)
            SqlUpdate.AddFeldWithValue("ZeilenNummer", ZeilenNummer)
            SqlUpdate.AddFeldWithValue("Menge", 1)

            SqlUpdate.AddFeldWithValue("Setmerker", "L")

            SqlUpdate.AddFeldWithValue("Kennziffer", sKennziffer)
            SqlUpdate.AddFeldWithValue("Kennung", nKennung)

            SqlUpdate.AddFeldWithValue("Matchcode", sMatchcode)
            SqlUpdate.AddFeldWithValue("Haendler", Hkz)
            SqlUpdate.AddFeldWithValue("ArtikelNr", BestellNr)


            SqlUpdate.Execute()

        End If

    End Sub

    ''' <summary>
    ''' Returns True while the macro still exists, including when there are no lines or the user
    ''' declines. Returns False when the whole macro was deleted or an exception occurred.
    ''' </summary>
    Public Function MakroElementeLöschen() As Boolean
        Dim lAnzahl As Long

        Try
            MakroElementeLöschen = True
            lAnzahl = Datentypen.UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DCount("ZeilenNummer", "ArtikelMakros", "HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'"), 0)

            If lAnzahl = 0 Then Exit Function
            ' Removing the only remaining line deletes every row of the macro, so the caller is
            ' told through the False result.
            If lAnzahl = 1 Then
                If EvrovanMsgBox.Show _
                    ("Achtung - Sie beabsichtigen den letzten Artikel dieses Makro zu löschen - Makro wird komplett gelöscht", _
                     EvrovanMsgBoxStyle.ButtonYesNo, "komplett löschen", "Abbrechen", "MakroElemente", "löschen", "Makro komplett löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                    Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM ArtikelMakros WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "'")
                    MakroElementeLöschen = False
                End If
            Else
                If EvrovanMsgBox.Show _
                    ("Möchten Sie den ausgewählten Artikel aus der Makro löschen", EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "Artikel") = EvrovanMsgBoxResult.EvrovanYes Then

                    Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM ArtikelMakros WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer=" & ZeilenNummer)
                    If ZeilenNummer > 1 Then ZeilenNummer -= 1
                End If

            End If
        Catch ex As Exception
            MakroElementeLöschen = False
        End Try
    End Function

    ''' <summary>
    ''' Images are keyed by the macro number in the BestellNummer column. The row is deleted only if
    ''' it exists and the user confirms.
    ''' </summary>
    Public Sub MakroBildZuweisenAufheben()
        If Datentypen.UtilString.IsStringLeer _
            (Artikel_GlobalVar.SqlConnector.DLookUp("BestellNummer", "Artikel_Bilder", "HKZ='" & SqlText(MakroHkz) & "' AND Bestellnummer='" & SqlText(MakroNummer) & "'")) = False Then

            If EvrovanMsgBox.Show _
                ("Möchten Sie das Bild aus dem Makro entfernen", EvrovanMsgBoxStyle.ButtonYesNo, "Bild entfernen", "Abbrechen", "Makro", "BildLöschen", "Bild entfernen") = EvrovanMsgBoxResult.EvrovanYes Then

                Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM Artikel_Bilder WHERE HKZ='" & SqlText(MakroHkz) & "' AND BestellNummer='" & SqlText(MakroNummer) & "'")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the image row if none exists for this macro, otherwise updates its DateiName. Both
    ''' paths write m_BildDatei, so BildDatei must be set first.
    ''' </summary>
    Public Sub MakroBildZuweisen()
        '********************************************
        'Bild zuweisen - in Artikel_Bilder speichern
        '**********************************************************************************************************

        If Datentypen.UtilString.IsStringLeer _
            (Artikel_GlobalVar.SqlConnector.DLookUp("BestellNummer", "Artikel_Bilder", "HKZ='" & SqlText(MakroHkz) & "' AND Bestellnummer='" & SqlText(MakroNummer) & "'")) _
            = True Then

            Dim SqlIUpdate As New SqlShortInsert("Artikel_Bilder")

            SqlIUpdate.AddFeldWithValue("HKZ", MakroHkz)
            SqlIUpdate.AddFeldWithValue("Bestellnummer", MakroNummer)
            SqlIUpdate.AddFeldWithValue("DateiName", m_BildDatei)
            SqlIUpdate.Execute()
        Else
            Dim SqlUpdate As New SqlShortUpdate("Artikel_Bilder", "HKZ='" & SqlText(MakroHkz) & "' AND Bestellnummer='" & SqlText(MakroNummer) & "'")
            SqlUpdate.AddFeldWithValue("DateiName", m_BildDatei)
            SqlUpdate.Execute()
        End If

    End Sub

    ''' <summary>
    ''' The parameters shadow the MakroHkz and MakroNummer properties, so only the arguments are
    ''' used. Only ArtikelMakros rows are deleted.
    ''' </summary>
    Public Sub MakroLöschen(ByVal MakroHkz As String, ByVal MakroNummer As String, Optional ByVal Bis_MakroNummer As String = Nothing)
        Dim sBez As String
        sBez = " AND MakroNummer='" & SqlText(MakroNummer) & "'"

        ' A Nothing string compares equal to "" in VB, so an empty Bis_MakroNummer also deletes
        ' just the single number. Otherwise the range is inclusive and compared as text, so "10"
        ' to "20" also matches "100".
        If Bis_MakroNummer <> Nothing Then
            sBez = " AND MakroNummer>='" & SqlText(MakroNummer) & "' AND MakroNummer<='" & SqlText(Bis_MakroNummer) & "'"
        End If

        Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM ArtikelMakros WHERE  HKZ='" & SqlText(MakroHkz) & "'" & sBez)
    End Sub

    Private Sub MakroSQLDatenAufbereiten(ByVal SqlUpdate As Object, ByVal r As DataRow)

        ZeilenNummer = ZeilenNummer + 1
        Try

            SqlUpdate.AddFeldWithValue("HKZ", MakroHkz)
            SqlUpdate.AddFeldWithValue("MakroNummer", MakroNummer)
            SqlUpdate.AddFeldWithValue("ZeilenNummer", ZeilenNummer)


            SqlUpdate.AddFeldWithValue("SetMerker", "L")

            SqlUpdate.AddFeldWithValue("Matchcode", r("Matchcode").ToString)

            If ZeilenNummer = 1 Then
                SqlUpdate.AddFeldWithValue("Text", MakroBezeichnung01)
                SqlUpdate.AddFeldWithValue("Text2", MakroBezeichnung02)

            End If

            SqlUpdate.AddFeldWithValue("ArtikelNr", r("Bestellnr").ToString)

            ' Menge is passed through UtilString.ReplaceKomma before it is written.
            SqlUpdate.AddFeldWithValue("Menge", Datentypen.UtilString.ReplaceKomma(r("Menge").ToString))


            SqlUpdate.AddFeldWithValue("Ident", r("Nummer").ToString)
            SqlUpdate.AddFeldWithValue("Haendler", r("HKZ").ToString)
            SqlUpdate.AddFeldWithValue("VKz", r("VKz").ToString)
            SqlUpdate.AddFeldWithValue("VKz_String", r("VKz_String").ToString)

            SqlUpdate.AddFeldWithValue("Kennziffer", r("Kennziffer").ToString)
            SqlUpdate.AddFeldWithValue("VonPos", r("VonPos").ToString)
            SqlUpdate.AddFeldWithValue("BisPos", r("BisPos").ToString)

            SqlUpdate.Execute()
        Catch ex As Exception
            ' Any error is only shown. ZeilenNummer was already incremented, so the loop in
            ' Makro_UGSDatenLesen continues with the next number.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sums labour minutes times quantity over the lines in order. Example: A with VKZ 4, Menge 2,
    ''' Lohnminuten 5 gives 10 and sets multiplier 2; B with Menge 3, Lohnminuten 1 gives 6; C with
    ''' VKZ 1, Menge 1, Lohnminuten 4 gives 8 and resets; D with Menge 1, Lohnminuten 2 gives 2.
    ''' Total 26.
    ''' </summary>
    Public Function GetLohnminutenSumme() As Double

        Dim sSql As String
        Dim dt As DataTable
        Dim dLohnminutenSumme As Double = 0
        Dim dBruttoKopf As Double = 1
        Dim dMenge As Double = 0
        Dim r As DataRow

        sSql = _
            "SELECT ArtikelMakros.Menge, Artikel.Lohnminuten, Artikel.EigeneLohnminuten,ArtikelMakros.VKZ " & _
            " FROM ArtikelMakros Left Join Artikel On (ArtikelMakros.Haendler=Artikel.HKZ And ArtikelMakros.ArtikelNr=Artikel.BestellNr)" & _
            " WHERE ArtikelMakros.HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' ORDER BY ArtikelMakros.ZeilenNummer;"

        dt = Artikel_GlobalVar.SqlConnector.GetData(sSql)
        For Each r In dt.Rows
            dMenge = Datentypen.UtilDouble.NZ(r("Menge"))

            ' An S_B line counts its own Menge unmultiplied and makes it the multiplier for the
            ' lines that follow.
            If (Datentypen.UtilInt.NZ(r("VKZ")) And S_B) <> 0 Then
                dBruttoKopf = Datentypen.UtilDouble.NZ(r("Menge"))
            Else

                dMenge = dBruttoKopf * Datentypen.UtilDouble.NZ(r("Menge"))
            End If
            ' EigeneLohnminuten is used when present, otherwise the article's Lohnminuten. Because
            ' of the left join, a line without an article gets null values, which go through
            ' UtilDouble.NZ.
            If Datentypen.UtilDouble.NumLeer(r("EigeneLohnminuten")) Then
                dLohnminutenSumme += dMenge * Datentypen.UtilDouble.NZ(r("Lohnminuten"))
            Else
                dLohnminutenSumme += dMenge * Datentypen.UtilDouble.NZ(r("EigeneLohnminuten"))
            End If

            ' The reset comes after the line is counted, so the S_E line itself is still
            ' multiplied.
            If (Datentypen.UtilInt.NZ(r("VKZ")) And S_E) <> 0 Then
                dBruttoKopf = 1
            End If
        Next
        Return Datentypen.UtilDouble.NZ(dLohnminutenSumme, 0)

    End Function

    ''' <summary>
    ''' Walks the lines exactly like GetLohnminutenSumme but sums Menge times the article's Brutto
    ''' price. In the same example, with Brutto in place of minutes, the result is 26.
    ''' </summary>
    Public Function GetMakroBruttoWert() As Double

        Dim sSql As String
        Dim dt As DataTable
        Dim dBruttoSumme As Double = 0
        Dim dBruttoKopf As Double = 1
        Dim dMenge As Double = 0
        Dim r As DataRow

        sSql = _
            "SELECT ArtikelMakros.Menge, Artikel.Brutto, ArtikelMakros.VKZ " & _
            "FROM ArtikelMakros Left Join Artikel On (ArtikelMakros.Haendler=Artikel.HKZ And ArtikelMakros.ArtikelNr=Artikel.BestellNr)" & _
            " WHERE ArtikelMakros.HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' ORDER BY ArtikelMakros.ZeilenNummer;"

        dt = Artikel_GlobalVar.SqlConnector.GetData(sSql)
        For Each r In dt.Rows
            dMenge = Datentypen.UtilDouble.NZ(r("Menge"))

            If (Datentypen.UtilInt.NZ(r("VKZ")) And S_B) <> 0 Then
                dBruttoKopf = Datentypen.UtilDouble.NZ(r("Menge"))
            Else

                dMenge = dBruttoKopf * Datentypen.UtilDouble.NZ(r("Menge"))
            End If
            dBruttoSumme += dMenge * Datentypen.UtilDouble.NZ(r("Brutto"))

            If (Datentypen.UtilInt.NZ(r("VKZ")) And S_E) <> 0 Then
                dBruttoKopf = 1
            End If
        Next
        Return Datentypen.UtilDouble.NZ(dBruttoSumme, 0)

    End Function

    ''' <summary>
    ''' Inserts the ArtikelUGS rows marked Uebernehmen into the macro directly after line
    ''' ZeilenNummer, moving the later lines out of the way first.
    ''' </summary>
    Public Sub Makro_UGSDatenLesen()

        Dim dt As DataTable
        Dim sSQL As String
        Dim r As DataRow

        Dim SqlUpdate As SqlShortInsert
        Dim ZeilenNummer_Ausgangswert As Integer

        Dim lZeitNummerHilf As Integer

        Dim oUGS As New Daten.UGS

        ' Nothing happens unless UGSTabelleFuellen returns True.
        If oUGS.UGSTabelleFuellen = True Then
            'MaKro - Daten - in Tempuraere Tabelle uebernehmen

            sSQL = "SELECT * From ArtikelUGS WHERE ProgId='" & SqlText(m_ProgID) & "' AND Uebernehmen<>0 Order By ID"


            dt = Artikel_GlobalVar.SqlConnector.GetData(sSQL)
            ZeilenNummer_Ausgangswert = ZeilenNummer

            'Freilegen eines Bloecks nach ZeilenNummer
            ZeilenNummer = Datentypen.UtilInt.NZ(ZeilenNummer, 0)

            Artikel_GlobalVar.SqlConnector.RunSql("Update ArtikelMakros Set ZeilenNummer=ZeilenNummer+10000 From ArtikelMakros WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer>" & ZeilenNummer)


            ' Each row gets a fresh insert object, and MakroSQLDatenAufbereiten advances
            ' ZeilenNummer once per row.
            For Each r In dt.Rows
                'Daten einfuegen
                SqlUpdate = New SqlShortInsert("ArtikelMakros")
                MakroSQLDatenAufbereiten(SqlUpdate, r)
            Next

            'abschliessende Arbeiten

            lZeitNummerHilf = 10000 - (ZeilenNummer - ZeilenNummer_Ausgangswert + 1)


            ' Every line at 10000 or above is moved down by lZeitNummerHilf. This relies on
            ' regular lines staying below 10000.
            Artikel_GlobalVar.SqlConnector.RunSql("Update ArtikelMakros Set ZeilenNummer=ZeilenNummer-" & lZeitNummerHilf & " From ArtikelMakros WHERE HKZ='" & SqlText(MakroHkz) & "' AND MakroNummer='" & SqlText(MakroNummer) & "' AND ZeilenNummer>=" & 10000)
        End If

    End Sub

    ''' <summary>
    ''' Reads the program id once, which limits the UGS import to this program's rows.
    ''' </summary>
    Sub New()
        m_ProgID = Daten.SharedFunktionen.GetProgId
    End Sub

End Class
