' Keeps one row of the Händler_DatanormOnline table in memory and moves it to and from the
' database through Artikel_GlobalVar.SqlConnector. Lesen fills the properties from the first row
' that matches an ID or HKZ. Anlegen inserts a new row, and Bearbeiten updates an existing one.
' Both write through FelderBesetzen, which maps the properties to columns.
' ArtikelSuchSatzDefinition is a property-only record that extends ArtikelSatz.
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Imports System.Data.SqlClient
Imports Quatero.Basis.IxmeTo


Partial Public Class Sätze


    ''' <summary>
    ''' One instance mirrors one table row: either call Lesen to fill the properties, or set them
    ''' yourself and then call Anlegen or Bearbeiten to write them back.
    ''' </summary>
    Public Class Händler_DatanormOnline
        Private m_HKZ As String

        Public Property ID As Integer
        Public Property HKZ As String
        Public Property FirmenNummer As String
        Public Property FirmenBez As String
        Public Property KundenNummer As String
        Public Property Benutzer As String
        Public Property Passwort As String
        Public Property Warenkorb As Boolean
        Public Property Evrovan_Benutzer As Integer
        Public Property KundenNummer_IDS As String
        Public Property Benutzer_IDS As String
        Public Property Passwort_IDS As String

        ''' <summary>
        ''' Reads only Rows(0), so the caller must make sure the table has at least one row; both
        ''' Lesen overloads check Rows.Count first, because Rows(0) throws on an empty table.
        ''' Passing Bearbeiten = True keeps the current ID and overwrites every other property.
        ''' </summary>
        Private Sub PropertiesBesetzen(dt As DataTable, Optional Bearbeiten As Boolean = False)
            If Bearbeiten = False Then ID = UtilInt.NZ(dt.Rows(0)("ID"))
            HKZ = UtilString.NZ(dt.Rows(0)("HKZ"))
            FirmenNummer = UtilString.NZ(dt.Rows(0)("FirmenNummer"))
            FirmenBez = UtilString.NZ(dt.Rows(0)("FirmenBez"))
            KundenNummer = UtilString.NZ(dt.Rows(0)("KundenNummer"))
            Benutzer = UtilString.NZ(dt.Rows(0)("Benutzer"))
            Passwort = UtilString.NZ(dt.Rows(0)("Passwort"))
            Warenkorb = UtilBool.NZ(dt.Rows(0)("Warenkorb"))
            Evrovan_Benutzer = UtilInt.NZ(dt.Rows(0)("Evrovan_Benutzer"))
            KundenNummer_IDS = UtilString.NZ(dt.Rows(0)("KundenNummer_IDS"))
            Benutzer_IDS = UtilString.NZ(dt.Rows(0)("Benutzer_IDS"))
            Passwort_IDS = UtilString.NZ(dt.Rows(0)("Passwort_IDS"))
        End Sub

        ''' <summary>
        ''' The integer is concatenated without quotes. When no row matches, it returns False and
        ''' leaves all properties as they were.
        ''' </summary>
        Public Function Lesen(ID As Integer) As Boolean
            Dim dt As DataTable

            dt = Artikel_GlobalVar.SqlConnector.GetData("SELECT * FROM Händler_DatanormOnline WHERE ID=" & ID)

            If dt.Rows.Count > 0 Then
                PropertiesBesetzen(dt)
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' Single quotes are doubled before quoting, so an HKZ of O'K becomes the literal 'O''K'
        ''' and cannot end the string early.
        ''' </summary>
        Public Function Lesen(HKZ As String) As Boolean
            Dim dt As DataTable

            dt = Artikel_GlobalVar.SqlConnector.GetData("SELECT * FROM Händler_DatanormOnline WHERE HKZ='" & Replace(HKZ, "'", "''") & "'")

            If dt.Rows.Count > 0 Then
                PropertiesBesetzen(dt)
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' Stores the trimmed-to-default HKZ in the property, then hands the write to the ID
        ''' overload using the current ID property.
        ''' </summary>
        Public Function Bearbeiten(HKZ As String) As Boolean
            Dim ErmittelteID As Integer

            ErmittelteID = UtilInt.NumLeer(Artikel_GlobalVar.SqlConnector.DLookUp("ID", "Händler_DatanormOnline", "HKZ='" & Replace(UtilString.NZ(HKZ, ""), "'", "''") & "'"))

            Me.HKZ = UtilString.NZ(HKZ)
            ID = ID

            Return Bearbeiten(ID)
        End Function

        ''' <summary>
        ''' Returns False without writing when NumLeer treats the ID as empty or no row with that ID
        ''' exists. Any exception during the update is shown in a message box and also yields False.
        ''' </summary>
        Public Function Bearbeiten(ID As Integer) As Boolean
            Dim sqlBefehl As SqlShortUpdate

            If UtilInt.NumLeer(ID) = False Then
                If SchonDa(ID) Then
                    Try
                        Me.ID = ID
                        sqlBefehl = New SqlShortUpdate("Händler_DatanormOnline", "ID=" & ID)
                        ' True leaves the ID column out of the SET list, so the row's key is only
                        ' used in the WHERE clause and is never rewritten.
                        FelderBesetzen(sqlBefehl, True)

                        sqlBefehl.Execute()
                        Return True
                    Catch ex As Exception
                        MsgBox(ex.ToString())
                        Return False
                    End Try
                Else
                    Return False
                End If
            Else
                Return False

            End If

        End Function

        ''' <summary>
        ''' Returns True when DLookUp finds an ID for the HKZ that NumLeer does not treat as empty.
        ''' Anlegen relies on this to keep HKZ values unique.
        ''' </summary>
        Public Function SchonDa(HKZ As String) As Boolean
            Return Not UtilInt.NumLeer(Artikel_GlobalVar.SqlConnector.DLookUp("ID", "Händler_DatanormOnline", "HKZ='" & Replace(HKZ, "'", "''") & "'"))

        End Function

        Public Function SchonDa(ID As Integer) As Boolean
            Return Not UtilInt.NumLeer(Artikel_GlobalVar.SqlConnector.DLookUp("ID", "Händler_DatanormOnline", "ID=" & ID))

        End Function

        ''' <summary>
        ''' The parameter is typed Object, so the AddFeldWithValue calls are late-bound. This lets
        ''' both SqlShortInsert and SqlShortUpdate be passed in, but an object without that method
        ''' fails only at run time. BeimAnlegen = True omits the ID column.
        ''' </summary>
        Private Sub FelderBesetzen(sqlBefehl As Object, Optional BeimAnlegen As Boolean = False)

            If BeimAnlegen = False Then sqlBefehl.AddFeldWithValue("ID", UtilInt.NZ(ID))
            sqlBefehl.AddFeldWithValue("HKZ", UtilString.NZ(HKZ))
            sqlBefehl.AddFeldWithValue("FirmenNummer", UtilString.NZ(FirmenNummer))
            sqlBefehl.AddFeldWithValue("FirmenBez", UtilString.NZ(FirmenBez))
            sqlBefehl.AddFeldWithValue("KundenNummer", UtilString.NZ(KundenNummer))
            sqlBefehl.AddFeldWithValue("Benutzer", UtilString.NZ(Benutzer))
            sqlBefehl.AddFeldWithValue("Passwort", UtilString.NZ(Passwort))
            sqlBefehl.AddFeldWithValue("Warenkorb", UtilBool.NZ(Warenkorb))
            sqlBefehl.AddFeldWithValue("Evrovan_Benutzer", UtilString.NZ(Evrovan_Benutzer))
            sqlBefehl.AddFeldWithValue("KundenNummer_IDS", UtilString.NZ(KundenNummer_IDS))
            sqlBefehl.AddFeldWithValue("Benutzer_IDS", UtilString.NZ(Benutzer_IDS))
            sqlBefehl.AddFeldWithValue("Passwort_IDS", UtilString.NZ(Passwort_IDS))
        End Sub

        ''' <summary>
        ''' An empty or already existing HKZ returns False before anything is written. The insert
        ''' leaves out ID and does not read back the new key, so the ID property keeps its earlier
        ''' value.
        ''' </summary>
        Public Function Anlegen() As Boolean
            Dim sqlBefehl As SqlShortInsert
            If UtilString.IsStringLeer(HKZ) OrElse SchonDa(HKZ) Then
                Anlegen = False
            Else
                Try
                    sqlBefehl = New SqlShortInsert("Händler_DatanormOnline")
                    FelderBesetzen(sqlBefehl, True)
                    sqlBefehl.Execute()
                    Return True
                Catch ex As Exception
                    MsgBox(ex.ToString())
                    Return False
                End Try
            End If
        End Function

        ''' <summary>
        ''' All properties start at their type defaults: 0, Nothing or False.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class


    Partial Public Class ArtikelSuchSatzDefinition
        Inherits Sätze.ArtikelSatz

        ''' <summary>
        ''' Auto-properties only, with no loading or saving logic. The class adds these search-row
        ''' fields to what it inherits from ArtikelSatz.
        ''' </summary>
        Public Property ID As Integer
        Public Property Text4 As String
        Public Property Sortierung As Integer
        Public Property MakroSetMerker As String
        Public Property PositionsNummer As Integer
        Public Property ZuschlagVkAuftrag As Decimal
        Public Property ZuschlagVKKleinteile As Decimal
        Public Property Rab_ZuschlagGruppeKleinteile As String
        Public Property Rab_ZuschlagGruppeAuftrag As String
        Public Property Lager As Integer
        Public Property LagerBestand As Double
        Public Property Lagerfach As String
        Public Property LaumPosNummer As String
        Public Property LaumPosNrHW As String
        Public Property Zeile As Integer
        Public Property VonPos As Integer
        Public Property BisPos As Integer
        Public Property Langtext As String
        Public Property Rabatt As Decimal
        Public Property Ebene As Integer
        Public Property PreisArt As String
        Public Property VKMultiKleinteile As Decimal
        Public Property VKZ_String As String
        Public Property Vkz As Integer
        Public Property Kennziffer As String
        Public Property MakroNummer As String
        Public Property ArtikelStufe As Short
        Public Property MakroText As String
        Public Property Uebernehmen As Boolean
        Public Property ZuschlagGruppe As String
        Public Property Menge As Double
        Public Property Menge_Verplant As Double
        Public Property Menge_Disponibel As Double
        Public Property HauptArtikel As Boolean
        Public Property Menge_Bestellt As Double

    End Class


End Class
