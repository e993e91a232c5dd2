' Defines the document records and how they are filed and read. A caller fills a Buchen with
' Dokumente_Verarbeiten items, address links and keyword links. EinzelneDokumenteBuchen then
' inserts each document through Anlegen and links it to all addresses and keywords, inside one
' transaction. Reading goes the other way: rows of Dokumente become objects through Besetzen,
' either one row by a free WHERE clause (Lesen) or all standard documents of one program part.
' Tools converts paths. Anlegen stores the $Daten$ form, and readers such as MainForm turn it back
' before they open a file.
Imports System.Data.SqlClient
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

' The document records (Quatero.Dokumente.Daten): a document is a row of Dokumente, linked to
' addresses (Dokumente_Adressen) and keywords (Dokumente_Schlagworte_Link); Buchen files the
' documents of one filing, Datenabfragen finds them again (GetDokumente_SuchenRs).
Namespace Daten

    ''' <summary>
    ''' Paths are stored with the data folder written as "$Daten$", so they hold on every
    ''' workstation.
    ''' </summary>
    Public Class Tools
        ''' <summary>
        ''' Converts a stored path back into one for this workstation by delegating to App.ProgPfad.
        ''' Call it before opening any PfadMitDatei read from the database.
        ''' </summary>
        Public Shared Function GetPfad_FromDollarDaten(ByVal Pfad As String) As String
            Return App.ProgPfad.GetDateinameAllgemein(Pfad)
        End Function

        ''' <summary>
        ''' Used by Anlegen before writing, and by the reorganisation lookup, so that a new path
        ''' compares equal to stored ones.
        ''' </summary>
        Public Shared Function SetPfad_ToDollarDaten(ByVal Pfad As String) As String
            Return App.ProgPfad.MakeDateinameAllgemein(Pfad)
        End Function
    End Class

    Namespace Sätze

        ''' <summary>
        ''' Pass-throughs to SqlConnect, visible only inside this assembly.
        ''' </summary>
        Friend Module DocSqlConnector
            Public Function GetSqlConNeu() As SqlConnection
                Return SqlConnect.GetSqlConNeu
            End Function

            Public Function GetData(ByVal cmd As SqlCommand) As DataTable
                Return SqlConnect.GetData(cmd)
            End Function
        End Module

        ''' <summary>
        ''' One row of Dokumente. In Programmteile, Alle (-1) selects all parts in the display, and
        ''' MainForm builds one tab for each of the other values.
        ''' </summary>
        Public Class Dokumente
            Public Enum Programmteile
                Alle = -1
                Sonstiges = 0
                Adressen = 1
                Projektauftrag = 2
                Regieauftrag = 3
                prgRegien = 4
                Kundendienst = 5
                ABA_Online = 6
            End Enum

            Public Property ID As Integer
            Public Property Programmteil As Programmteile = Programmteile.Sonstiges
            Public Property PfadMitDatei As String = ""
            Public Property Datei As String = ""
            Public Property Art As String = ""
            Public Property Beschreibung As String = ""
            Public Property Bewertung As Integer
            Public Property VorgangsNr As String = ""
            Public Property ProjektNr As String = ""
            Public Property RegieNr As String = ""
            Public Property ProgBenuterID As Integer
            Public Property Standard As Boolean
            ''' <summary>
            ''' Keeps the type's default date when the column is DBNull (see Besetzen).
            ''' </summary>
            Public Property Hinzugefügt As Date

            ''' <summary>
            ''' Each column goes through the NZ helpers. The integer Programmteil is assigned
            ''' straight to the enum property. Hinzugefügt is set only when the column is not
            ''' DBNull, so otherwise it keeps its earlier value.
            ''' </summary>
            Friend Sub Besetzen(ByVal row As DataRow)
                ID = UtilInt.NZ(row("ID"))
                Programmteil = UtilInt.NZ(row("Programmteil"))
                PfadMitDatei = UtilString.NZ(row("PfadMitDatei"))
                Datei = UtilString.NZ(row("Datei"))
                Art = UtilString.NZ(row("Art"))
                Beschreibung = UtilString.NZ(row("Beschreibung"))
                Bewertung = UtilInt.NZ(row("Bewertung"))
                VorgangsNr = UtilString.NZ(row("VorgangsNr"))
                ProjektNr = UtilString.NZ(row("ProjektNr"))
                RegieNr = UtilString.NZ(row("RegieNr"))
                Standard = UtilBool.NZ(row("Standard"))
                If Not IsDBNull(row("Hinzugefügt")) Then Hinzugefügt = CDate(row("Hinzugefügt"))
            End Sub
        End Class

        Public Class Dokumente_Verarbeiten
            Inherits Dokumente

            ''' <summary>A WHERE clause over Dokumente that Lesen reads the first match of.</summary>
            Public Property IN_IndividuellesWHERE As String = ""

            ''' <summary>
            ''' Returns False when nothing matches, and then leaves the properties unchanged.
            ''' IN_IndividuellesWHERE is joined into the SQL as text, so it must be a complete
            ''' condition. When several rows match, the one with the lowest ID is read.
            ''' </summary>
            Public Function Lesen() As Boolean
                Dim dt As DataTable = SqlConnect.GetData("SELECT TOP 1 * FROM Dokumente WHERE " & IN_IndividuellesWHERE & " ORDER BY ID")
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
                Besetzen(dt.Rows(0))
                Return True
            End Function

            ''' <summary>Inserts the document and returns its new ID.</summary>
            Friend Function Anlegen(ByVal con As SqlConnection, ByVal tr As SqlTransaction) As Integer
                ' An empty Datei is taken from the end of the path: for example, PfadMitDatei
                ' "D:\Ablage\x.pdf" gives Datei "x.pdf".
                If IsStringLeer(Datei) Then Datei = Path.GetFileName(PfadMitDatei)
                ' A path that does not end in Datei is treated as a folder: "D:\Ablage" with Datei
                ' "x.pdf" becomes "D:\Ablage\x.pdf".
                If Not PfadMitDatei.EndsWith(Datei) Then PfadMitDatei = Path.Combine(PfadMitDatei, Datei)
                ' The server sets Hinzugefügt with GETDATE(), so the property is not written.
                ' SCOPE_IDENTITY in the same batch returns the ID of this insert, under the
                ' caller's connection and transaction.
                Dim cmd As New SqlCommand("INSERT INTO Dokumente (Programmteil, PfadMitDatei, Datei, Art, Beschreibung, Bewertung, VorgangsNr, ProjektNr, RegieNr, ProgBenutzerID, Standard, Hinzugefügt) " &
                                          "VALUES (@Programmteil, @PfadMitDatei, @Datei, @Art, @Beschreibung, @Bewertung, @VorgangsNr, @ProjektNr, @RegieNr, @ProgBenutzerID, @Standard, GETDATE()); " &
                                          "SELECT CAST(SCOPE_IDENTITY() AS int)", con, tr)
                cmd.Parameters.AddWithValue("@Programmteil", CInt(Programmteil))
                ' Only the stored value uses the $Daten$ form; the PfadMitDatei property keeps the
                ' local path.
                cmd.Parameters.AddWithValue("@PfadMitDatei", Tools.SetPfad_ToDollarDaten(PfadMitDatei))
                cmd.Parameters.AddWithValue("@Datei", UtilString.NZ(Datei))
                cmd.Parameters.AddWithValue("@Art", UtilString.NZ(Art))
                cmd.Parameters.AddWithValue("@Beschreibung", UtilString.NZ(Beschreibung))
                cmd.Parameters.AddWithValue("@Bewertung", Bewertung)
                cmd.Parameters.AddWithValue("@VorgangsNr", UtilString.NZ(VorgangsNr))
                cmd.Parameters.AddWithValue("@ProjektNr", UtilString.NZ(ProjektNr))
                cmd.Parameters.AddWithValue("@RegieNr", UtilString.NZ(RegieNr))
                cmd.Parameters.AddWithValue("@ProgBenutzerID", ProgBenuterID)
                cmd.Parameters.AddWithValue("@Standard", Standard)
                ' The new ID is also stored on the object, so the caller can link it to addresses
                ' and keywords.
                ID = CInt(cmd.ExecuteScalar())
                Return ID
            End Function
        End Class

        ''' <summary>
        ''' One link between a document and an address. A new link is typed Kunde unless the caller
        ''' sets AdressTyp.
        ''' </summary>
        Public Class Dokumente_Adressen
            Public Enum AdressTypen
                Alle = -1
                Kunde = 1
                Rechnungsadresse = 2
                Bauherr = 3
                Sonstige = 4
            End Enum

            Public Property DokumentID As Integer
            Public Property AdressGrp As Integer
            Public Property AdressNr As Integer
            Public Property AdressTyp As AdressTypen = AdressTypen.Kunde
        End Class

        ''' <summary>
        ''' A keyword given by its text. Buchen looks up, or creates, the keyword row and links the
        ''' document by its SchlagwortID.
        ''' </summary>
        Public Class Dokumente_Schlagworte_Link
            Public Property DokumentID As Integer
            Public Property Bezeichnung As String = ""
        End Class

        ''' <summary>
        ''' One filing: every document of colDokumente is entered with all addresses of
        ''' colAdressen and all keywords of colSchlagworte, in one transaction.
        ''' </summary>
        Public Class Buchen
            ''' <summary>
            ''' All three lists start empty. Buchen still checks the address and keyword lists for
            ''' Nothing, because callers can replace them.
            ''' </summary>
            Public Property colDokumente As New List(Of Dokumente_Verarbeiten)
            Public Property colAdressen As New List(Of Dokumente_Adressen)
            Public Property colSchlagworte As New List(Of Dokumente_Schlagworte_Link)

            ''' <summary>
            ''' A ZielVerzeichnis other than "" takes a copy of each file first, and the copy is
            ''' filed.
            ''' </summary>
            Public Function EinzelneDokumenteBuchen(ByVal ZielVerzeichnis As String) As Boolean
                ' One connection and one transaction cover the whole filing. Commit runs only
                ' after every document, address and keyword is written. An exception leaves the
                ' Using block without a commit, so disposing the connection rolls the transaction
                ' back. Failures are thrown rather than returned; the result is True whenever the
                ' method returns.
                Using con As SqlConnection = SqlConnect.GetSqlConNeu
                    Dim tr As SqlTransaction = con.BeginTransaction
                    For Each Dok As Dokumente_Verarbeiten In colDokumente
                        ' With a target folder, the copy overwrites a file of the same name there.
                        ' PfadMitDatei is switched to the copy before Anlegen, so the copy is what
                        ' gets filed.
                        If Not IsStringLeer(ZielVerzeichnis) Then
                            Dim Ziel As String = Path.Combine(ZielVerzeichnis, Path.GetFileName(Dok.PfadMitDatei))
                            File.Copy(Dok.PfadMitDatei, Ziel, True)
                            Dok.PfadMitDatei = Ziel
                        End If
                        Dim DokID As Integer = Dok.Anlegen(con, tr)
                        If colAdressen IsNot Nothing Then
                            For Each Adr As Dokumente_Adressen In colAdressen
                                ' IF NOT EXISTS keeps an address that appears twice in colAdressen
                                ' from being linked twice.
                                Dim cmd As New SqlCommand("IF NOT EXISTS (SELECT 1 FROM Dokumente_Adressen WHERE DokumentID = @ID AND AdressGrp = @Grp AND AdressNr = @Nr) " &
                                                          "INSERT INTO Dokumente_Adressen (DokumentID, AdressGrp, AdressNr, AdressTyp) VALUES (@ID, @Grp, @Nr, @Typ)", con, tr)
                                cmd.Parameters.AddWithValue("@ID", DokID)
                                cmd.Parameters.AddWithValue("@Grp", Adr.AdressGrp)
                                cmd.Parameters.AddWithValue("@Nr", Adr.AdressNr)
                                cmd.Parameters.AddWithValue("@Typ", CInt(Adr.AdressTyp))
                                cmd.ExecuteNonQuery()
                            Next
                        End If
                        If colSchlagworte IsNot Nothing Then
                            For Each Schlagwort As Dokumente_Schlagworte_Link In colSchlagworte
                                ' A keyword row is created on its first use, and the document is
                                ' then linked by the keyword's name. The link insert has no
                                ' existence check of its own, so each entry in colSchlagworte adds
                                ' one link row.
                                Dim cmd As New SqlCommand("IF NOT EXISTS (SELECT 1 FROM Dokumente_Schlagworte WHERE Bezeichnung = @Bez) " &
                                                          "INSERT INTO Dokumente_Schlagworte (Bezeichnung) VALUES (@Bez); " &
                                                          "INSERT INTO Dokumente_Schlagworte_Link (DokumentID, SchlagwortID) " &
                                                          "SELECT @ID, ID FROM Dokumente_Schlagworte WHERE Bezeichnung = @Bez", con, tr)
                                cmd.Parameters.AddWithValue("@ID", DokID)
                                cmd.Parameters.AddWithValue("@Bez", UtilString.NZ(Schlagwort.Bezeichnung))
                                cmd.ExecuteNonQuery()
                            Next
                        End If
                    Next
                    tr.Commit()
                End Using
                Return True
            End Function
        End Class

        ''' <summary>The standard documents of one program part (Dokumente.Standard).</summary>
        Public Class Standard_Dokumente_Verarbeiten
            Public Property Programmteil As Dokumente.Programmteile
            Public Property colDokumenteEinesProgTeils As New List(Of Dokumente)

            ''' <summary>
            ''' Clears the list and refills it with the standard documents of Programmteil, sorted
            ''' by Beschreibung. Programmteil must be set before this call.
            ''' </summary>
            Public Sub StandardDokumenteColErzeugen()
                Dim cmd As New SqlCommand("SELECT * FROM Dokumente WHERE Standard = 1 AND Programmteil = @Programmteil ORDER BY Beschreibung")
                cmd.Connection = SqlConnect.GetSqlCon
                cmd.Parameters.AddWithValue("@Programmteil", CInt(Programmteil))
                colDokumenteEinesProgTeils.Clear()
                For Each row As DataRow In SqlConnect.GetData(cmd).Rows
                    Dim Dok As New Dokumente
                    Dok.Besetzen(row)
                    colDokumenteEinesProgTeils.Add(Dok)
                Next
            End Sub
        End Class

    End Namespace

End Namespace
