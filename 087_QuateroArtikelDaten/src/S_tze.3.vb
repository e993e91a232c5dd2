' Three nested classes inside Sätze save article data to three tables: heating-label rows,
' raw-material entries and pictures. Each Verarbeiten class works the same way. SchonDa checks
' with SqlConnector.DLookUp whether the row already exists. Schreiben then builds either a
' SqlShortUpdate filtered on that key or a SqlShortInsert, fills its columns through the private
' FelderBesetzen, and calls Execute. Heating-label rows are keyed by HKZ and BestellNr,
' raw-material rows also by Merker, and picture updates by ID. Every string placed in SQL text has
' its apostrophes doubled so it stays inside the quoted literal.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

Partial Public Class Sätze

    Partial Public Class Artikel_HeatingLabel_Verarbeiten
        Inherits Artikel_HeatingLabel_Definition


#Region "Sonstige Funktionen"

        ''' <summary>
        ''' Both the insert and the update path call this. An update therefore overwrites Nummer and
        ''' every other column with the object's current values. The parameter is untyped, so
        ''' AddFeldWithValue is resolved at run time on either command type.
        ''' </summary>
        Private Sub FelderBesetzen(sqlBefehl)
            sqlBefehl.AddFeldWithValue("Nummer", UtilInt.NZ(Nummer))
            sqlBefehl.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
            sqlBefehl.AddFeldWithValue("BestellNr", UtilString.NZ(BestellNr))
            sqlBefehl.AddFeldWithValue("LieferantID", UtilString.NZ(LieferantID))
            sqlBefehl.AddFeldWithValue("ProduktNummer", UtilString.NZ(ProduktNummer))
            sqlBefehl.AddFeldWithValue("ProdutkTyp", UtilByte.NZ(ProdutkTyp))
        End Sub

#End Region

#Region "Funktionen"

        Public Function SchonDa() As Boolean
            ' True when a heating-label row with this HKZ and BestellNr pair has a non-empty
            ' Nummer.
            Return Not UtilInt.NumLeer(SqlConnector.DLookUp("Nummer", "Artikel_HeatingLabel", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'"))
        End Function



        ''' <summary>
        ''' Reads the current record, replaces its keys and writes it under the new pair. The row
        ''' under the old keys is left in place, so the result is a copy rather than a move.
        ''' </summary>
        Public Sub Kopieren(ByVal NeueNummer As Integer, ByVal NeueHKZ As String, ByVal NeueBestellNr As String)



            Lesen()
            Nummer = UtilInt.NZ(NeueNummer, 0)
            ' When no number is given, the number is taken from the Artikel row with the new HKZ
            ' and BestellNr. If no such row exists, Nummer stays empty and Schreiben tries its own
            ' lookup before inserting.
            If UtilInt.NumLeer(Nummer) Then
                Nummer = SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(NeueHKZ, "'", "''") & "' AND BestellNr='" & Replace(NeueBestellNr, "'", "''") & "'")
            End If

            HKZ = NeueHKZ
            BestellNr = NeueBestellNr

            ' The Boolean result is ignored, so a failed write goes unnoticed by the caller of
            ' Kopieren.
            Schreiben()

        End Sub
        Public Sub Löschen()

            ' Deletes every heating-label row with this key pair. If either key is empty, nothing
            ' happens.
            If Not UtilString.IsStringLeer(HKZ) And Not UtilString.IsStringLeer(BestellNr) Then
                SqlConnector.RunSql("DELETE FROM Artikel_HeatingLabel WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
            End If

        End Sub

        ''' <summary>
        ''' Upsert on the HKZ and BestellNr pair. When either key is empty, no Return is reached and
        ''' the function yields the Boolean default, False.
        ''' </summary>
        Public Function Schreiben() As Boolean

            If Not UtilString.IsStringLeer(HKZ) And Not UtilString.IsStringLeer(BestellNr) Then

                Try
                    Dim sqlBefehl
                    If SchonDa() Then
                        sqlBefehl = New SqlShortUpdate("Artikel_HeatingLabel", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
                        FelderBesetzen(sqlBefehl)
                    Else
                        sqlBefehl = New SqlShortInsert("Artikel_HeatingLabel")

                        ' Example: HKZ "A", BestellNr "123", Nummer 0. The number is looked up in
                        ' Artikel for "A" and "123". If that gives 42, a row with Nummer 42 is
                        ' inserted. If nothing is found, a message box is shown and False is
                        ' returned with nothing written.
                        If UtilInt.NumLeer(Nummer) Then   ' wenn wir neu anlegen, nummer nachschauen
                            Nummer = SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
                            If UtilInt.NumLeer(Nummer) Then
                                EvrovanMsgBox.Show("Der Artikel: " & BestellNr & " ist im Artikelstamm nicht angelegt. Speichern nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
                                Return False
                            End If
                        End If
                        FelderBesetzen(sqlBefehl)

                    End If
                    sqlBefehl.Execute()

                    Return True
                Catch ex As Exception
                    ' Exceptions are swallowed here. The text is shown only in debug mode, and the
                    ' caller only sees False.
                    If App.IsDebug() Then
                        MsgBox(ex.ToString)
                    End If
                    Return False
                End Try

            End If
        End Function

        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        ''' Nummer is set to 0 so that Schreiben fills it from Artikel when it inserts.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, BestellNummer As String)
            MyBase.New()

            Me.HKZ = HKZ
            Me.BestellNr = BestellNummer
            Me.Nummer = 0

        End Sub
        ''' <summary>
        ''' Only the number is set. Until HKZ and BestellNr are assigned, Schreiben and Löschen do
        ''' nothing.
        ''' </summary>
        Public Sub New(ByVal Numer As Integer)
            MyBase.New()

            Me.Nummer = Numer

        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Plain data holder. It is both the base of Artikel_Rohstoffe_Verarbeiten and the item type
    ''' stored in its collection.
    ''' </summary>
    Public Class Artikel_Rohstoffe_Definition
        Public Property ID As Integer
        Public Property HKZ As String
        Public Property BestellNr As String
        Public Property Merker As String
        Public Property InterneID As Integer
        Public Property VerarbeitungsKennzeichen As Integer
        Public Property Gewicht As Double
        Public Property PreisBasis As Double

        Public Sub New()
            MyBase.New()
        End Sub


    End Class

    Public Class Artikel_Rohstoffe_Verarbeiten
        Inherits Artikel_Rohstoffe_Definition


        ''' <summary>
        ''' Filled by Lesen when no Merker is given. Lesen never clears it, so each further read
        ''' appends the same rows again. Call Init before re-reading.
        ''' </summary>
        Public colArtikel_Rohstoffe As New Collection


#Region "Funktionen"
        ''' <summary>
        ''' Has two modes. With a Merker, the first matching row is copied into this object's own
        ''' properties. Without one, every row for the HKZ and BestellNr pair becomes a new
        ''' Definition object in colArtikel_Rohstoffe.
        ''' </summary>
        Public Function Lesen(ByVal Merker As String) As Boolean
            Dim Erg As Boolean = False

            If Not UtilString.IsStringLeer(Merker) Then
                Dim SqlErg As DataTable = SqlConnector.GetData("SELECT * FROM Artikel_Rohstoffe WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "' AND Merker='" & Replace(Merker, "'", "''") & "'")
                If SqlErg.Rows.Count > 0 Then
                    Dim satz As DataRow = SqlErg.Rows(0)
                    Me.ID = UtilInt.NZ(satz("ID"))
                    Me.HKZ = UtilString.NZ(satz("Hkz"))
                    Me.BestellNr = UtilString.NZ(satz("BestellNr"))
                    Merker = UtilString.NZ(satz("Merker"))
                    Me.InterneID = UtilInt.NZ(satz("InterneID"))
                    Me.Gewicht = UtilDouble.NZ(satz("Gewicht"))
                    Me.PreisBasis = UtilDouble.NZ(satz("PreisBasis"))
                    Me.VerarbeitungsKennzeichen = UtilInt.NZ(satz("VerarbeitungsKennzeichen"))

                    Erg = True
                End If
            Else
                ' In this mode the object's own properties are not changed. The result counts
                ' everything in the collection, including items from earlier calls.
                Dim SqlErg As DataTable = SqlConnector.GetData("SELECT * FROM Artikel_Rohstoffe WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "'")
                If SqlErg.Rows.Count > 0 Then
                    For Each satz As DataRow In SqlErg.Rows
                        Dim klasse As New Artikel_Rohstoffe_Definition
                        klasse.ID = UtilInt.NZ(satz("ID"))
                        klasse.HKZ = UtilString.NZ(satz("Hkz"))
                        klasse.BestellNr = UtilString.NZ(satz("BestellNr"))
                        klasse.Merker = UtilString.NZ(satz("Merker"))
                        klasse.InterneID = UtilInt.NZ(satz("InterneID"))
                        klasse.Gewicht = UtilDouble.NZ(satz("Gewicht"))
                        klasse.PreisBasis = UtilDouble.NZ(satz("PreisBasis"))
                        klasse.VerarbeitungsKennzeichen = UtilInt.NZ(satz("VerarbeitungsKennzeichen"))

                        colArtikel_Rohstoffe.Add(klasse)
                    Next
                    Erg = colArtikel_Rohstoffe.Count > 0
                Else
                    Erg = False
                End If

            End If

            Return Erg
        End Function

        ''' <summary>
        ''' Passes an empty Merker, which selects the collection mode of Lesen(Merker).
        ''' </summary>
        Public Function Lesen() As Boolean
            Return Lesen(String.Empty)
        End Function

        ''' <summary>
        ''' Existence is checked on the full key triple HKZ, BestellNr and Merker. ID is not used
        ''' here.
        ''' </summary>
        Public Function SchonDa() As Boolean
            Return Not UtilInt.NumLeer(SqlConnector.DLookUp("ID", "Artikel_Rohstoffe", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "' AND Merker='" & Replace(Merker, "'", "''") & "'"))
        End Function
        Private Sub FelderBesetzen(sqlBefehl)
            sqlBefehl.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
            sqlBefehl.AddFeldWithValue("BestellNr", UtilString.NZ(BestellNr))
            sqlBefehl.AddFeldWithValue("Merker", UtilString.NZ(Merker))
            sqlBefehl.AddFeldWithValue("InterneID", UtilInt.NZ(InterneID))
            sqlBefehl.AddFeldWithValue("Gewicht", UtilDouble.NZ(Gewicht))
            sqlBefehl.AddFeldWithValue("PreisBasis", UtilDouble.NZ(PreisBasis))
            sqlBefehl.AddFeldWithValue("VerarbeitungsKennzeichen", UtilString.NZ(VerarbeitungsKennzeichen))
        End Sub


        ''' <summary>
        ''' Needs all three keys. AndAlso stops at the first empty one. ID is not among the written
        ''' fields. Unlike the heating-label class, errors are always shown in a message box.
        ''' </summary>
        Public Function Schreiben() As Boolean

            If Not UtilString.IsStringLeer(HKZ) _
                AndAlso Not UtilString.IsStringLeer(BestellNr) _
                AndAlso Not UtilString.IsStringLeer(Merker) Then


                Try
                    Dim sqlBefehl
                    ' The update matches on the key triple, so several rows with the same triple
                    ' would all be overwritten.
                    If Me.SchonDa Then
                        sqlBefehl = New SqlShortUpdate("Artikel_Rohstoffe", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNr='" & Replace(BestellNr, "'", "''") & "' AND Merker='" & Replace(Merker, "'", "''") & "'")
                        FelderBesetzen(sqlBefehl)
                    Else
                        sqlBefehl = New SqlShortInsert("Artikel_Rohstoffe")
                        FelderBesetzen(sqlBefehl)
                    End If
                    sqlBefehl.Execute()

                    Return True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try


            End If


            Return False
        End Function

        ''' <summary>
        ''' Uses the ID argument, which shadows the property, so the object's own ID has no effect.
        ''' An empty or zero ID deletes nothing.
        ''' </summary>
        Public Sub Löschen(ByVal ID As Integer)   ' Löschen

            If Not UtilInt.NumLeer(ID) Then

                SqlConnector.RunSql("DELETE FROM Artikel_Rohstoffe WHERE ID=" & ID)

            End If

        End Sub


        ''' <summary>
        ''' Empties the collection. Every constructor calls it, so a new object starts with no
        ''' loaded entries.
        ''' </summary>
        Public Sub Init()
            colArtikel_Rohstoffe.Clear()
        End Sub


        Public Sub New()
            MyBase.New()
            Init()
        End Sub


        ''' <summary>
        ''' Sets the full key triple, as Schreiben and SchonDa need.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, BestellNummer As String, ByVal Merker As String)
            MyBase.New()

            Init()
            Me.HKZ = HKZ
            Me.BestellNr = BestellNummer
            Me.Merker = Merker

        End Sub
        ''' <summary>
        ''' Sets no Merker, so this object suits reading all entries of an article. Schreiben
        ''' returns False until a Merker is set.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, BestellNummer As String)
            MyBase.New()

            Init()
            Me.HKZ = HKZ
            Me.BestellNr = BestellNummer
        End Sub

#End Region


    End Class

    ''' <summary>
    ''' Data holder for one picture entry. It is also the item type of colArtikel_Bilder.
    ''' </summary>
    Public Class Artikel_Bilder_Definition
        Public Property ID As Integer
        Public Property HKZ As String
        Public Property BestellNummer As String
        Public Property BildTyp As Integer
        Public Property Dateiname As String

        Public Sub New()
            MyBase.New()
        End Sub


    End Class


    Public Class Artikel_Bilder_Verarbeiten
        Inherits Artikel_Bilder_Definition


        ''' <summary>
        ''' Filled by Lesen. Nothing but Init clears it.
        ''' </summary>
        Public colArtikel_Bilder As New Collection

#Region "Funktionen"
        ''' <summary>
        ''' Each read of this property runs the query again and appends the rows to
        ''' colArtikel_Bilder, so checking it twice doubles the entries.
        ''' </summary>
        Public ReadOnly Property Vorhanden() As Boolean
            Get
                Return Lesen()
            End Get
        End Property
        ''' <summary>
        ''' Loads every picture row for HKZ and BestellNummer as a new Definition object. Dateiname
        ''' is passed through UtilString.ClearAfter with a space before it is stored. The result
        ''' counts the whole collection, including entries from earlier reads.
        ''' </summary>
        Public Function Lesen() As Boolean


            Dim SqlErg As DataTable = SqlConnector.GetData("SELECT * FROM Artikel_Bilder WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNummer='" & Replace(BestellNummer, "'", "''") & "'")
            If SqlErg.Rows.Count > 0 Then
                For Each satz As DataRow In SqlErg.Rows
                    Dim klasse As New Artikel_Bilder_Definition
                    klasse.ID = UtilInt.NZ(satz("ID"))
                    klasse.HKZ = UtilString.NZ(satz("Hkz"))
                    klasse.BestellNummer = UtilString.NZ(satz("BestellNummer"))
                    klasse.BildTyp = UtilInt.NZ(satz("BildTyp"))
                    klasse.Dateiname = UtilString.ClearAfter(UtilString.NZ(satz("Dateiname")), " ")
                    colArtikel_Bilder.Add(klasse)
                Next
                Return colArtikel_Bilder.Count > 0
            Else
                Return False
            End If

        End Function


        ''' <summary>
        ''' Existence is checked only by ID. A new object with ID 0 finds no row unless one with
        ''' that ID exists, so Schreiben inserts.
        ''' </summary>
        Public Function SchonDa() As Boolean
            Return Not UtilInt.NumLeer(SqlConnector.DLookUp("ID", "Artikel_Bilder", "ID=" & ID))
        End Function
        Private Sub FelderBesetzen(sqlBefehl)
            sqlBefehl.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
            sqlBefehl.AddFeldWithValue("BestellNummer", UtilString.NZ(BestellNummer))
            sqlBefehl.AddFeldWithValue("BildTyp", UtilInt.NZ(BildTyp))
            sqlBefehl.AddFeldWithValue("Dateiname", UtilString.ClearAfter(UtilString.NZ(Dateiname), ""))
        End Sub
        ''' <summary>
        ''' Updates by ID and inserts otherwise. It needs HKZ and BestellNummer. After an insert, ID
        ''' is not changed, so calling Schreiben again on the same object inserts another row
        ''' instead of updating.
        ''' </summary>
        Public Function Schreiben() As Boolean

            If Not UtilString.IsStringLeer(HKZ) _
                AndAlso Not UtilString.IsStringLeer(BestellNummer) Then

                Try
                    Dim sqlBefehl
                    If Me.SchonDa Then
                        sqlBefehl = New SqlShortUpdate("Artikel_Bilder", "ID=" & ID)
                        FelderBesetzen(sqlBefehl)
                    Else
                        sqlBefehl = New SqlShortInsert("Artikel_Bilder")
                        FelderBesetzen(sqlBefehl)
                    End If
                    sqlBefehl.Execute()

                    Return True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try
            End If
            Return False
        End Function


        ''' <summary>
        ''' Empties the collection. Both constructors call it before setting keys.
        ''' </summary>
        Public Sub Init()
            colArtikel_Bilder.Clear()
        End Sub


        Public Sub New()
            MyBase.New()
            Init()
        End Sub


        ''' <summary>
        ''' Sets the key pair that Lesen and Schreiben need.
        ''' </summary>
        Public Sub New(ByVal HKZ As String, BestellNummer As String)
            MyBase.New()
            Init()
            Me.HKZ = HKZ
            Me.BestellNummer = BestellNummer
        End Sub
#End Region

    End Class
End Class
