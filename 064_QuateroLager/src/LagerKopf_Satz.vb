' Holds one row of the LagerKopf table as properties and moves it between the object and the
' database. Lesen picks a single-row query according to LeseArt. On a hit, Init clears the object
' before PopertiesBesetzen copies the row's columns in; on a miss the properties stay untouched.
' Schreiben either updates the row matching the current LagerArtikelIdent or inserts a new one,
' and both paths hand the same field list to SatzBesetzen, which executes the command. Errors in
' these steps are shown in a message box and reported as a False return rather than thrown.
Option Explicit On

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten


''' <summary>
''' All methods share the object's state: lookups read key properties set by the caller and write
''' the found row back into those same properties.
''' </summary>
Public Class LagerKopf_Satz

#Region "Properties"

    '####################################################################
    '################### Properties #####################################
    '####################################################################


    Public Property LagerArtikelIdent() As Integer
    Public Property Lagernummer() As Integer
    Public Property ArtikelIdent() As Integer
    Public Property BestellNr() As String
    Public Property HKZ() As String
    Public Property LagerfachNr() As String
    Public Property MWSt() As Double
    Public Property MinBestand() As Double
    Public Property MaxBestand() As Double
    Public Property OptBestand() As Double
    Public Property Verkauft() As Double
    Public Property Lagerbestand() As Double
    Public Property Inventurbestand() As Double
    Public Property DifferenzStk() As Double
    Public Property DifferenzDM() As Double
    Public Property DurchschnittEK() As Double
    Public Property ABC() As String
    Public Property ABCProzent() As Double
    Public Property AbgewertetAuf() As Double
    Public Property Gelöscht() As Boolean
    ''' <summary>
    ''' SatzBesetzen leaves this initial deletion date out of the command, because it only writes
    ''' dates whose year is after 2010.
    ''' </summary>
    Public Property LöschDatum() As Date = "01.01.1980"
    ''' <summary>
    ''' Names both the column used in ORDER BY and, for Naechster and Vorher, the property whose
    ''' current value is compared, so it must match a column and a property at once.
    ''' </summary>
    Public Property opt_Sortierung() As String = "LagerArtikelIdent"
    ''' <summary>
    ''' Chooses which query Lesen runs; Init does not reset it, so it keeps its value between calls.
    ''' </summary>
    Public Property LeseArt() As Funktionen.LeseArt


#End Region

#Region "Satz lesen und schreiben"
    '####################################################################
    '################### Satz lesen und schreiben #######################
    '####################################################################

    Private Function PopertiesBesetzen(ByVal dt As DataTable) As Boolean
        Try
            ' Only the first row of the table is used. A missing column or failed conversion jumps
            ' to the handler, and properties assigned before that point keep their new values.
            LagerArtikelIdent = UtilInt.NZ(dt.Rows(0)("LagerArtikelIdent"))
            Lagernummer = UtilInt.NZ(dt.Rows(0)("Lagernummer"))
            BestellNr = UtilString.NZ(dt.Rows(0)("BestellNr"))
            HKZ = UtilString.NZ(dt.Rows(0)("HKZ"))
            LagerfachNr = UtilString.NZ(dt.Rows(0)("Lagerfach Nr"))

            ArtikelIdent = UtilInt.NZ(dt.Rows(0)("ArtikelIdent"))
            MWSt = UtilDouble.NZ(dt.Rows(0)("Mwst"))
            MinBestand = UtilDouble.NZ(dt.Rows(0)("Min Bestand"))
            MaxBestand = UtilDouble.NZ(dt.Rows(0)("Max Bestand"))
            OptBestand = UtilDouble.NZ(dt.Rows(0)("Opt Bestand"))
            Verkauft = UtilDouble.NZ(dt.Rows(0)("Verkauft"))
            Lagerbestand = UtilDouble.NZ(dt.Rows(0)("Lagerbestand"))
            Inventurbestand = UtilDouble.NZ(dt.Rows(0)("Inventurbestand"))
            DifferenzStk = UtilDouble.NZ(dt.Rows(0)("Differenz Stk"))
            DifferenzDM = UtilDouble.NZ(dt.Rows(0)("Differenz DM"))
            DurchschnittEK = UtilDouble.NZ(dt.Rows(0)("DurchschnittEK"))
            ABC = UtilString.NZ(dt.Rows(0)("ABC"))
            ABCProzent = UtilDouble.NZ(dt.Rows(0)("ABCProzent"))
            AbgewertetAuf = UtilDouble.NZ(dt.Rows(0)("AbgewertetAuf"))
            Gelöscht = UtilBool.NZ(dt.Rows(0)("Gelöscht"))
            LöschDatum = UtilDate.NZ(dt.Rows(0)("LöschDatum"))
            Return True

        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds every property as a named column value to the given insert or update command and
    ''' executes it, so both write paths share one field list. Returns True on success and False
    ''' after showing the error.
    ''' </summary>
    Private Function SatzBesetzen(ByVal sql As ISqlShortCommand)
        Try
            sql.AddFeldWithValue("LagerNummer", Lagernummer)
            sql.AddFeldWithValue("LagerArtikelIdent", LagerArtikelIdent)
            sql.AddFeldWithValue("BestellNr", BestellNr)
            sql.AddFeldWithValue("HKZ", HKZ)
            sql.AddFeldWithValue("Lagerfach Nr", LagerfachNr)
            sql.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
            sql.AddFeldWithValue("Mwst", MWSt)
            sql.AddFeldWithValue("Min Bestand", MinBestand)
            sql.AddFeldWithValue("Max Bestand", MaxBestand)
            sql.AddFeldWithValue("Opt Bestand", OptBestand)
            sql.AddFeldWithValue("Verkauft", Verkauft)
            sql.AddFeldWithValue("Lagerbestand", Lagerbestand)
            sql.AddFeldWithValue("Inventurbestand", Inventurbestand)
            sql.AddFeldWithValue("Differenz Stk", DifferenzStk)
            sql.AddFeldWithValue("Differenz DM", DifferenzDM)
            sql.AddFeldWithValue("DurchschnittEK", DurchschnittEK)
            sql.AddFeldWithValue("ABC", ABC)
            sql.AddFeldwithValue("ABCProzent", ABCProzent)
            sql.AddFeldwithValue("AbgewertetAuf", AbgewertetAuf)
            sql.AddFeldwithValue("Gelöscht", Gelöscht)
            ' The deletion date is only sent when its year is after 2010. The default set by Init
            ' fails this test, so an unset date leaves the column out of the command entirely.
            If (LöschDatum <> Nothing AndAlso LöschDatum.Date.Year > 2010) Then
                sql.AddFeldwithValue("LöschDatum", LöschDatum)
            End If


            ' The command is executed here, so callers of SatzBesetzen pass it in unexecuted.
            sql.Execute()
            Return True
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Takes the highest LagerArtikelIdent in LagerKopf and adds one. An empty table yields 0
    ''' through the NZ fallback, so the first ident is 1; with a maximum of 41 the result is 42.
    ''' </summary>
    Public Function NeuerLagerIdent() As Long
        'Wird beim Schreiben aufgerufen, da der Idient nur fortlaufen ist,
        'keine Zähler in der Datenbank kennt
        Return UtilInt.NZ(Artikel_SqlConnector.SqlConnector.DMax("LagerArtikelIdent", "LagerKopf", ""), 0) + 1
    End Function

    ''' <summary>
    ''' With Update, the row whose LagerArtikelIdent equals the current value is rewritten;
    ''' otherwise a new row is inserted. The optional flag decides whether the caller's ident is
    ''' kept on insert.
    ''' </summary>
    Public Function Schreiben(ByVal Art As Funktionen.Schreibart, Optional ByVal LagerArtikelIdentNichtNeuVergeben As Boolean = False) As Boolean
        Dim ret As Boolean = True
        Try
            If Art = Funktionen.Schreibart.Update Then
                ' The where clause is built from the current ident, so it must already hold the
                ' key of the row to change, for example after Lesen.
                Dim sql As New SqlShortUpdate("LagerKopf", "LagerArtikelIdent=" & LagerArtikelIdent.ToString)
                ret = SatzBesetzen(sql)
            Else
                Dim sql As New SqlShortInsert("LagerKopf")
                ' Without the flag, every insert gets a fresh ident from NeuerLagerIdent, whatever
                ' value was set before.
                If Not LagerArtikelIdentNichtNeuVergeben Then LagerArtikelIdent = CInt(Me.NeuerLagerIdent())
                If LagerArtikelIdentNichtNeuVergeben Then
                    ' With the flag, the given ident is kept unless a row with it already exists.
                    ' For example, a requested ident of 7 that is taken, with 12 as the table's
                    ' maximum, is replaced by 13.
                    If Artikel_SqlConnector.SqlConnector.DCount("LagerArtikelIdent", "Lagerkopf", "LagerartikelIdent=" & LagerArtikelIdent) > 0 Then
                        LagerArtikelIdent = CInt(Me.NeuerLagerIdent())
                    End If
                End If

                ret = SatzBesetzen(sql)
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            ret = False
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Runs one TOP 1 query chosen by LeseArt and loads the row. Returns False when nothing
    ''' matches, leaving every property as it was.
    ''' </summary>
    Public Function Lesen(Optional ByVal WhereStatement As String = "") As Boolean
        Try
            Dim dt As DataTable

            Select Case LeseArt
                Case Funktionen.LeseArt.HKZ_Bestellnummer
                    'Bestellnummer gesetzt;
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf WHERE Lagernummer=" & Lagernummer & " AND HKZ='" & UtilString.NZ(HKZ).Replace("'", "''") & "' AND BestellNr='" & UtilString.NZ(BestellNr).Replace("'", "''") & "' ORDER BY " & opt_Sortierung)
                Case Funktionen.LeseArt.ArtikelIdent
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf WHERE Lagernummer=" & Lagernummer & " AND ArtikelIdent=" & UtilInt.NZ(ArtikelIdent) & " ORDER BY " & opt_Sortierung)

                Case Funktionen.LeseArt.Erster
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf ORDER BY " & opt_Sortierung)
                Case Funktionen.LeseArt.Naechster
                    ' The comparison value is read from the property named in opt_Sortierung and
                    ' inserted without quotes, as suits the numeric default LagerArtikelIdent.
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf WHERE " & opt_Sortierung & " > " & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(Lager_Satz)) & " ORDER BY " & opt_Sortierung)

                Case Funktionen.LeseArt.Vorher
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf WHERE " & opt_Sortierung & " < " & ObjectGenerator.GetPropertyValue(Me, opt_Sortierung, GetType(Lager_Satz)) & " ORDER BY " & opt_Sortierung)
                Case Funktionen.LeseArt.Letzter
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf ORDER BY " & opt_Sortierung & " DESC")
                Case Funktionen.LeseArt.Wahlfrei
                    ' An empty WhereStatement falls back to the current LagerArtikelIdent;
                    ' otherwise the caller's text is used as the whole condition.
                    If UtilString.IsStringLeer(WhereStatement) Then
                        dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf WHERE LagerArtikelIdent=" & Me.LagerArtikelIdent)
                    Else
                        dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf WHERE " & WhereStatement)
                    End If

                Case Else
                    ' Any other LeseArt reads the first row in sort order, the same as Erster.
                    dt = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM LagerKopf ORDER BY " & opt_sortierung)
            End Select
            If dt.Rows.Count > 0 Then
                ' Init runs before filling, so the object holds only the found row's values.
                Init()
                Return PopertiesBesetzen(dt)
            Else
                Return False
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
    End Function
#End Region

#Region "sonstige Funktionen"
    '####################################################################
    '################### sonstige Funktionen ############################
    '####################################################################

    Public Function GetLagerArttikelIdent() As Integer
        ' Looks up by the current Lagernummer, HKZ and BestellNr and leaves LeseArt set to that
        ' mode afterwards. When no row matches, the previous LagerArtikelIdent is returned
        ' unchanged, which is 0 right after Init.
        LeseArt = Funktionen.LeseArt.HKZ_Bestellnummer
        Lesen()
        Return LagerArtikelIdent
    End Function


    ''' <summary>
    ''' Sets the three key properties and looks them up. A True result also means the found row has
    ''' been loaded into this object.
    ''' </summary>
    Public Function SatzVorhanden(ByVal LagerNummer As Integer, ByVal Hkz As String, ByVal BestellNummer As String) As Boolean
        Me.Lagernummer = LagerNummer
        Me.HKZ = Hkz
        Me.BestellNr = BestellNummer
        LeseArt = Funktionen.LeseArt.HKZ_Bestellnummer
        Return Lesen()
    End Function

#End Region

#Region "Satz initialisieren"
    '####################################################################
    '################### Satz initialisieren ############################
    '####################################################################

    Public Sub Init()

        ' Resets every column property to zero, an empty string or False; LeseArt and
        ' opt_Sortierung keep their values.
        LagerArtikelIdent = 0
        Lagernummer = 0
        ArtikelIdent = 0
        BestellNr = ""
        HKZ = ""
        LagerfachNr = ""
        MWSt = 0
        MinBestand = 0
        MaxBestand = 0
        OptBestand = 0
        Verkauft = 0
        Lagerbestand = 0
        Inventurbestand = 0
        DifferenzStk = 0
        DifferenzDM = 0
        DurchschnittEK = 0
        ABC = ""
        ABCProzent = 0
        AbgewertetAuf = 0
        Gelöscht = False
        LöschDatum = "01.01.1980"

    End Sub
#End Region


#Region "Konstruktor"
    '####################################################################
    '################### Kontruktor #####################################
    '####################################################################
    Sub New()
        ' Starting from Init means the string properties are empty rather than Nothing before any
        ' read or write.
        Init()
    End Sub

#End Region


End Class
