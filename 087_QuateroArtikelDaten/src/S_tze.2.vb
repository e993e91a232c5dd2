' Holds record classes for article macros, heating labels and article feature values, each pairing
' a plain property holder with a subclass that reads and writes rows of one database table. The
' processing classes share one pattern: Lesen fills the properties from the first matching row and
' reports whether one was found, SchonDa checks whether the key already exists, and Schreiben
' chooses an update or an insert on that basis, with FelderBesetzen supplying the column values to
' either command. Macros span several lines, so Erster and Nächster walk those lines in order, and
' Kopieren uses that walk to duplicate a whole macro under a new key.
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Partial Public Class Sätze

    Partial Public Class Artikel_Makro_Definition
        ''' <summary>
        ''' Line number within a macro; together with MakroNummer and HKZ it forms the row key that
        ''' every macro query filters on.
        ''' </summary>
        Public Property ZeilenNummer As Short
        Public Property SetMerker As String
        Public Property MatchCode As String
        Public Property Text As String
        Public Property AufrufMerker As String
        Public Property ArtikelNr As String
        Public Property Menge As Double
        Public Property Ident As Integer
        Public Property Haendler As String
        Public Property Kennung As Integer
        Public Property VKz As Short
        Public Property VKz_String As String
        Public Property Text2 As String
        Public Property Kennziffer As String
        Public Property VonPos As Short
        Public Property BisPos As Short
    End Class


    Public Class Artikel_Makro_Verarbeiten : Inherits Artikel_Makro_Definition
        ''' <summary>
        ''' The parameter is untyped and so late-bound, which lets the same column list feed both
        ''' SqlShortUpdate and SqlShortInsert; every property is passed through an NZ helper so no
        ''' column receives Nothing.
        ''' </summary>
        Private Sub FelderBesetzen(ByVal sqlBefehl)
            sqlBefehl.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
            sqlBefehl.AddFeldWithValue("MakroNummer", UtilString.NZ(MakroNummer))
            sqlBefehl.AddFeldWithValue("SetMerker", UtilString.NZ(SetMerker))
            sqlBefehl.AddFeldWithValue("ZeilenNummer", UtilInt.NZ(ZeilenNummer))
            sqlBefehl.AddFeldWithValue("Ident", UtilInt.NZ(Ident))
            sqlBefehl.AddFeldWithValue("Kennung", UtilInt.NZ(Kennung))
            sqlBefehl.AddFeldWithValue("VKz", UtilInt.NZ(VKz))
            sqlBefehl.AddFeldWithValue("VonPos", UtilInt.NZ(VonPos))
            sqlBefehl.AddFeldWithValue("BisPos", UtilInt.NZ(BisPos))
            sqlBefehl.AddFeldWithValue("Menge", UtilDouble.NZ(Menge))
            sqlBefehl.AddFeldWithValue("MatchCode", UtilString.NZ(MatchCode))
            sqlBefehl.AddFeldWithValue("Text", UtilString.NZ(Text))
            sqlBefehl.AddFeldWithValue("Text2", UtilString.NZ(Text2))
            sqlBefehl.AddFeldWithValue("AufrufMerker", UtilString.NZ(AufrufMerker))
            sqlBefehl.AddFeldWithValue("ArtikelNr", UtilString.NZ(ArtikelNr))
            sqlBefehl.AddFeldWithValue("Haendler", UtilString.NZ(Haendler))
            sqlBefehl.AddFeldWithValue("VKz_String", UtilString.NZ(VKz_String))
            sqlBefehl.AddFeldWithValue("Kennziffer", UtilString.NZ(Kennziffer))

        End Sub

        Public Function SchonDa() As Boolean
            ' Builds the three-part key filter, doubling single quotes in the string parts, and
            ' treats any non-empty lookup result as an existing row.
            Return Not UtilString.IsStringLeer(SqlConnector.DLookUp("MakroNummer", "ArtikelMakros", "MakroNummer='" & Replace(MakroNummer, "'", "''") & "' AND HKZ='" & Replace(HKZ, "'", "''") & "' AND ZeilenNummer=" & ZeilenNummer))
        End Function

        Public Sub Kopieren(ByVal NeueMakroNummer As String, Optional ByVal NeueHKZ As String = "0000")
            ' Erster loads the first line of the current macro; each pass writes that line under
            ' the new key and then advances, so the target receives one row per source line with
            ' the same ZeilenNummer. Target lines with a matching number are updated and the
            ' others are inserted.
            If Erster() Then
                Do
                    ' The source key is saved because Schreiben takes its key from the current
                    ' properties.
                    Dim oldMakroNummer As String = MakroNummer
                    Dim oldHKZ = HKZ
                    Dim oldZeilenNummer As Integer = ZeilenNummer

                    MakroNummer = UtilString.NZ(NeueMakroNummer, "")
                    HKZ = UtilString.NZ(NeueHKZ, "")
                    Schreiben()

                    ' Restoring the source key before Nächster makes the next read continue in the
                    ' source macro rather than the copy just written.
                    HKZ = oldHKZ
                    MakroNummer = oldMakroNummer
                    ZeilenNummer = oldZeilenNummer
                Loop While Nächster()
            End If
        End Sub

        Public Function Schreiben() As Boolean
            ' Without both key parts no row can be addressed, so nothing is written and False is
            ' returned.
            If UtilString.IsStringLeer(MakroNummer) OrElse UtilString.IsStringLeer(HKZ) Then Return False

            Try

                Dim sqlbefehl
                ' An existing key leads to an update filtered on the same three-part key;
                ' otherwise a new row is inserted.
                If SchonDa() Then
                    sqlbefehl = New SqlShortUpdate("ArtikelMakros", "MakroNummer ='" & Replace(MakroNummer, "'", "''") & "' AND HKZ='" & Replace(HKZ, "'", "''") & "' AND ZeilenNummer=" & ZeilenNummer)
                    FelderBesetzen(sqlbefehl)
                Else
                    sqlbefehl = New SqlShortInsert("ArtikelMakros")
                    FelderBesetzen(sqlbefehl)
                End If
                sqlbefehl.Execute()
                Schreiben = True
            Catch ex As Exception
                ' Any database failure is shown to the user and turned into a False result instead
                ' of being rethrown.
                MsgBox(ex.ToString)
                Schreiben = False
            End Try

        End Function

        Public Function Erster() As Boolean
            ZeilenNummer = 0
            Return Lesen()
        End Function

        Public Function Nächster() As Boolean
            ZeilenNummer += 1
            Return Lesen()
        End Function

        Public Function Lesen() As Boolean
            Dim ds As DataTable
            Lesen = False

            If Not UtilString.IsStringLeer(MakroNummer) AndAlso Not UtilString.IsStringLeer(HKZ) Then
                ' TOP 1 with ORDER BY ZeilenNummer returns the lowest line at or after the current
                ' number, which Erster and Nächster depend on.
                ds = SqlConnector.GetData("SELECT TOP 1 * FROM ArtikelMakros WHERE MakroNummer='" & Replace(MakroNummer, "'", "''") & "' AND HKZ='" & Replace(HKZ, "'", "''") & "' AND ZeilenNummer>=" & ZeilenNummer & " ORDER By ZeilenNummer")
            Else
                Return False
            End If

            ' When no row matches, every property keeps its previous value and only the False
            ' result signals the end.
            If ds.Rows.Count > 0 Then
                With ds.Rows(0)

                    HKZ = UtilString.NZ(.Item("HKZ"))
                    MakroNummer = UtilString.NZ(.Item("MakroNummer"))
                    ' ZeilenNummer is overwritten with the number actually found, so the next
                    ' Nächster continues from that line.
                    ZeilenNummer = UtilInt.NZ(.Item("ZeilenNummer"))
                    SetMerker = UtilString.NZ(.Item("SetMerker"))
                    MatchCode = UtilString.NZ(.Item("Matchcode"))
                    Text = UtilString.NZ(.Item("Text"))
                    Text2 = UtilString.NZ(.Item("Text2"))
                    AufrufMerker = UtilString.NZ(.Item("AufrufMerker"))
                    ArtikelNr = UtilString.NZ(.Item("ArtikelNr"))
                    Menge = UtilDouble.NZ(.Item("Menge"))
                    Ident = UtilInt.NZ(.Item("Ident"))
                    Haendler = UtilString.NZ(.Item("Haendler"))
                    Kennung = UtilInt.NZ(.Item("Kennung"))
                    VKz = UtilInt.NZ(.Item("Vkz"))
                    VKz_String = UtilString.NZ(.Item("VKz_String"))
                    Kennziffer = UtilString.NZ(.Item("Kennziffer"))
                    VonPos = UtilInt.NZ(.Item("VonPos"))
                    BisPos = UtilInt.NZ(.Item("BisPos"))

                    Lesen = True
                End With
            End If

        End Function

        ''' <summary>
        ''' HKZ defaults to "0000", the same value that Kopieren uses when no target HKZ is given.
        ''' </summary>
        Public Sub New(ByVal MakroNummer As String)
            MyBase.New()
            HKZ = "0000"
            Me.MakroNummer = MakroNummer
        End Sub

        Public Sub New(ByVal HKZ As String, ByVal MakroNummer As String)
            MyBase.New()
            Me.HKZ = HKZ
            Me.MakroNummer = MakroNummer
        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

    Public Class Artikel_HeatingLabel_Definition
        Public Property Nummer As Integer
        Public Property HKZ As String
        Public Property BestellNr As String
        Public Property LieferantID As String
        Public Property ProduktNummer As String
        Public Property ProdutkTyp As Byte
    End Class


    Partial Public Class Artikel_HeatingLabel_Verarbeiten : Inherits Artikel_HeatingLabel_Definition

        ''' <summary>
        ''' The lookup prefers HKZ plus BestellNr and falls back to Nummer only when either of those
        ''' is empty; if several rows match, only the first is loaded.
        ''' </summary>
        Public Function Lesen() As Boolean
            Dim ds As DataTable
            Lesen = False
            If Not UtilString.IsStringLeer(HKZ) AndAlso Not UtilString.IsStringLeer(BestellNr) Then
                ds = SqlConnector.GetData("SELECT * FROM Artikel_HeatingLabel WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
            ElseIf Not UtilInt.NumLeer(Nummer) Then
                ds = SqlConnector.GetData("SELECT * FROM Artikel_HeatingLabel WHERE Nummer=" & Nummer)
            Else
                Return False
            End If
            If ds.Rows.Count > 0 Then
                With ds.Rows(0)
                    Nummer = UtilInt.NZ(.Item("Nummer"))
                    HKZ = UtilString.NZ(.Item("Hkz"))
                    BestellNr = UtilString.NZ(.Item("BestellNr"))
                    LieferantID = UtilString.NZ(.Item("LieferantID"))
                    ProduktNummer = UtilString.NZ(.Item("ProduktNummer"))
                    ProdutkTyp = UtilByte.NZ(.Item("ProdutkTyp"))

                    Lesen = True
                End With
            End If
        End Function

    End Class

#Region "Artikel_Merkmale_Elemente"

    Public Class Artikel_Merkmale_Elemente_Definition
        Public Property ID As Integer
        Public Property KopfID As Integer
        Public Property ArtikelID As Integer
        Public Property Wert_Boolean As Boolean
        Public Property Wert_String As String
    End Class


    Public Class Artikel_Merkmale_Elemente_Verarbeiten : Inherits Artikel_Merkmale_Elemente_Definition
        Public Function Lesen() As Boolean
            Dim ds As DataTable
            Lesen = False

            ' Both ArtikelID and KopfID must be set, since a feature value is identified by the
            ' pair of article and feature header.
            If Not UtilInt.NumLeer(ArtikelID) AndAlso Not UtilInt.NumLeer(KopfID) Then
                ds = SqlConnector.GetData("SELECT * FROM Artikel_Merkmale_Elemente WHERE ArtikelID=" & ArtikelID & " AND KopfID=" & KopfID)
            Else
                Return False
            End If
            If ds.Rows.Count > 0 Then
                With ds.Rows(0)

                    KopfID = UtilInt.NZ(.Item("KopfID"))
                    ArtikelID = UtilInt.NZ(.Item("ArtikelID"))
                    Wert_Boolean = UtilBool.NZ(.Item("Wert_Boolean"))
                    Wert_String = UtilString.NZ(.Item("Wert_String"))

                    Lesen = True
                End With
            End If
        End Function

        Private Sub FelderBesetzen(ByVal sqlBefehl)
            sqlBefehl.AddFeldWithValue("ArtikelID", UtilInt.NZ(ArtikelID))
            sqlBefehl.AddFeldWithValue("KopfID", UtilInt.NZ(KopfID))
            sqlBefehl.AddFeldWithValue("Wert_Boolean", UtilBool.NZ(Wert_Boolean))
            sqlBefehl.AddFeldWithValue("Wert_String", UtilString.NZ(Wert_String))
        End Sub

        Public Function SchonDa() As Boolean
            ' Existence is tested for the ArtikelID and KopfID pair, the same pair that Schreiben
            ' then uses as its update filter.
            Return Not UtilInt.NumLeer(SqlConnector.DLookUp("Nummer", "Artikel_Merkmale_Elemente", "ArtikelID=" & ArtikelID & " AND KopfID=" & KopfID))
        End Function

        Public Sub Kopieren(ByVal ArtikelID As Integer)
            ' Reads the value stored for the current article and header, then switches ArtikelID
            ' to the target and writes, giving the target article the same KopfID and values. If
            ' Lesen finds nothing, whatever values the properties already hold are written.
            Lesen()
            Me.ArtikelID = UtilInt.NZ(ArtikelID, 0)
            Schreiben()
        End Sub

        Public Sub Löschen(Optional ByVal AlleMerkmaleDesArtikels As Boolean = False)
            ' Both keys are required even when the whole article is to be cleared, so KopfID must
            ' be set in that case too.
            If UtilInt.NumLeer(ArtikelID) OrElse UtilInt.NumLeer(KopfID) Then Return
            If Not AlleMerkmaleDesArtikels Then
                'Nur das Merkmal des Artikels löschen
                SqlConnector.RunSql("DELETE FROM Artikel_Merkmale_Elemente WHERE ArtikelID=" & ArtikelID & " AND KOPFID=" & KopfID)
            Else
                ' Removes every feature value of the article, regardless of KopfID.
                SqlConnector.RunSql("DELETE FROM Artikel_Merkmale_Elemente WHERE ArtikelID=" & ArtikelID)
            End If
        End Sub
        Public Function Schreiben() As Boolean
            If UtilInt.NumLeer(ArtikelID) OrElse UtilInt.NumLeer(KopfID) Then Return False

            Try

                Dim sqlbefehl
                If SchonDa() Then
                    ' An existing pair is updated in place, so each article keeps at most one row
                    ' per KopfID through this method.
                    sqlbefehl = New SqlShortUpdate("Artikel_Merkmale_Elemente", "ArtikelID=" & ArtikelID & " AND KopfID=" & KopfID)
                    FelderBesetzen(sqlbefehl)
                Else
                    sqlbefehl = New SqlShortInsert("Artikel_Merkmale_Elemente")
                    FelderBesetzen(sqlbefehl)
                End If
                sqlbefehl.Execute()
                Schreiben = True
            Catch ex As Exception
                MsgBox(ex.ToString)
                Schreiben = False
            End Try
        End Function


        Public Sub New()
            MyBase.New()

        End Sub

        ''' <summary>
        ''' KopfID is left unset here and must be assigned before Lesen, Schreiben or Löschen will
        ''' do anything.
        ''' </summary>
        Public Sub New(ByVal ArtikelID As Integer)
            MyBase.New()
            Me.ArtikelID = ArtikelID
        End Sub
    End Class


#End Region

End Class
