' Builds an XML basket that describes one equipment record's macro (its name, column definitions
' and row values), and writes an edited basket back to the database. GetAusstattungWarenkorb puts
' together the results of GetMakroKopf, GetHeader and GetAusstattDaten and serializes them.
' SaveAusstattung deserializes a posted basket and reloads the stored rows as a baseline. It
' rebuilds the column list the same way GetHeader does, then inserts, updates or deletes each row
' according to its Status. Values and columns are matched by position: index 0 is the Bezeichnung,
' and index j is Feld j.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.WebService.TelbeNia

Public Class KDMakroWarenkorbProvider
#Region "Get"
    ''' <summary>
    ''' Returns Nothing when the loaded equipment has no macro (MakroID of 0 or less); otherwise it
    ''' returns the XML string produced by KDAusstattungWarenkorb.Serialize.
    ''' </summary>
    Public Shared Function GetAusstattungWarenkorb(ByVal ausstattID As Integer) As String
        Dim ausstatt As New KDAnlage(ausstattID)
        ausstatt.Nachlesen()
        If ausstatt.MakroID > 0 Then
            Dim xkKopf As New KDAusstattungWarenkorb
            xkKopf.MakroID = ausstatt.MakroID
            xkKopf.Bezeichnung = GetMakroKopf(ausstatt.MakroID)
            xkKopf.AusstattungsNr = ausstattID
            xkKopf.Spalten = GetHeader(ausstatt.MakroID)
            xkKopf.Zeilen = GetAusstattDaten(ausstattID, ausstatt.MakroID)
            Return xkKopf.Serialize()
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Columns with a negative SpaltenNr are left out. For VARCHAR and NVARCHAR the width is taken
    ''' from the type length instead of the column's own Breite, so a declared width of 20 with a
    ''' type length of 100 gives Breite 100.
    ''' </summary>
    Protected Friend Shared Function GetHeader(ByVal makroID) As List(Of KDAusstattungWarenkorbSpalten)
        Dim spHead As New List(Of KDAusstattungWarenkorbSpalten)
        Dim spalten As KDMakroSpalteBaseCollection = KDMakroSpaltenProvider.GetAllMakroSpalten(makroID)
        For Each spalte As KDMakroSpalteBase In spalten
            If spalte.SpaltenNr >= 0 Then
                spalte.NachlesenTyp()
                Dim xkSpalte As New KDAusstattungWarenkorbSpalten()
                xkSpalte.SpaltenNr = spalte.SpaltenNr
                xkSpalte.Bezeichnung = spalte.Bezeichnung
                xkSpalte.Breite = spalte.Breite
                If (Not spalte.Typ Is Nothing) AndAlso (Not spalte.Typ.TypDb Is Nothing) Then
                    xkSpalte.Typ = spalte.Typ.TypDb
                    If spalte.Typ.TypDb = "VARCHAR" Or spalte.Typ.TypDb = "NVARCHAR" Then
                        xkSpalte.Breite = spalte.Typ.Länge
                    End If
                Else
                    ' A column without a loaded type or database type is sent as VARCHAR with
                    ' width 50.
                    xkSpalte.Typ = "VARCHAR"
                    xkSpalte.Breite = 50
                End If
                spHead.Add(xkSpalte)
            End If
        Next
        ' GetAusstattDaten always puts the Bezeichnung first in each row, so a column 0 is
        ' guaranteed and inserted at the front to keep indices aligned with the values.
        If (From s In spHead Where s.SpaltenNr = 0 Select s).Count = 0 Then
            Dim xkSpalte As New KDAusstattungWarenkorbSpalten()
            xkSpalte.SpaltenNr = 0
            xkSpalte.Bezeichnung = "Bezeichnung"
            xkSpalte.Breite = 30
            xkSpalte.Typ = "VARCHAR"
            spHead.Insert(0, xkSpalte)
        End If
        Return spHead
    End Function
    Private Shared Function GetMakroKopf(ByVal makroID As Integer) As String
        Dim kopf As New KDMakroKopfBase(makroID)
        kopf.Nachlesen()
        Return kopf.Bezeichnung
    End Function
    ''' <summary>
    ''' Each row holds the Bezeichnung followed by one value per field, in the order of
    ''' ausstatt.Felder.
    ''' </summary>
    Protected Friend Shared Function GetAusstattDaten(ByVal ausstattID As Integer, ByVal makroID As Integer) As List(Of KDAusstattungWarenkorbZeilen)
        Dim linesList As New List(Of KDAusstattungWarenkorbZeilen)
        Dim ausstatts = KDAusstattungProvider.GetAusstattungen(makroID, ausstattID)
        For Each ausstatt In ausstatts
            Dim xkLine As New KDAusstattungWarenkorbZeilen()
            xkLine.ZeilenNr = ausstatt.ZeilenNr
            ' Status 0 marks an unchanged row; SaveAusstattung acts only on statuses 1 to 3.
            xkLine.Status = 0
            xkLine.Werte = New List(Of KDAusstattungWarenkorbZeilenWerte)
            Dim xkValue As New KDAusstattungWarenkorbZeilenWerte()
            xkValue.Wert = ausstatt.Bezeichnung
            xkLine.Werte.Add(xkValue)
            For Each feld As KDAusstattungFeld In ausstatt.Felder
                xkValue = New KDAusstattungWarenkorbZeilenWerte()
                ' DBNull field values become an empty string, so the client never receives a null.
                xkValue.Wert = IIf(feld.Wert IsNot DBNull.Value, feld.Wert, "")
                xkLine.Werte.Add(xkValue)
            Next
            linesList.Add(xkLine)
        Next
        Return linesList
    End Function
#End Region
#Region "Post"
    Public Shared Sub SaveAusstattung(ByVal ausstattung As String)
        Dim xkKopf As KDAusstattungWarenkorb = DeserializeKDMakroStamm(ausstattung)
        ' The currently stored rows serve as the baseline that changed rows (status 2) are
        ' compared against.
        Dim linesKD As List(Of KDAusstattungWarenkorbZeilen) = GetAusstattDaten(xkKopf.AusstattungsNr, xkKopf.MakroID)
        Dim spalten As KDMakroSpalteBaseCollection = KDMakroSpaltenProvider.GetAllMakroSpalten(xkKopf.MakroID)
        ' Drops the same negative-numbered columns that GetHeader leaves out, so that spalten(j)
        ' lines up with line.Werte(j).
        If (From b In spalten Where b.SpaltenNr < 0 Select b).Count > 0 Then
            For j = 0 To spalten.Count - 1
                If spalten(j).SpaltenNr < 0 Then
                    spalten.RemoveAt(j)
                    j = j - 1
                End If
                If j = spalten.Count - 1 Then Exit For
            Next
        End If
        ' Mirrors the column 0 that GetHeader adds. Its Typ stays unset, so the description value
        ' is never truncated here.
        If (From s In spalten Where s.SpaltenNr = 0 Select s).Count = 0 Then
            Dim bez As New KDMakroSpalteBase()
            bez.SpaltenNr = 0
            bez.Bezeichnung = "Bezeichnung"
            bez.Breite = 30
            spalten.Insert(0, bez)
        End If
        For Each line As KDAusstattungWarenkorbZeilen In xkKopf.Zeilen
            ' 1 is a new row, 2 a changed row and 3 a deleted row; any other status is skipped.
            Select Case line.Status
                Case "1" 'neu
                    ' VARCHAR values longer than the type length are cut before the insert and
                    ' written back into line.Werte; with a length of 30, a 45-character value
                    ' keeps its first 30 characters.
                    For j As Integer = 0 To line.Werte.Count - 1
                        Dim spalte As KDMakroSpalteBase = spalten(j)
                        spalte.NachlesenTyp()
                        spalten(j) = spalte
                        Dim wert As String = CStr(line.Werte(j).Wert)
                        If Not spalte.Typ Is Nothing Then
                            If spalte.Typ.TypDb = "VARCHAR" And wert.Length > spalte.Typ.Länge Then
                                line.Werte(j).Wert = wert.Substring(0, spalte.Typ.Länge)
                            End If
                        End If
                    Next
                    KDAusstattungProvider.AusstattungInsert(xkKopf.MakroID, xkKopf.AusstattungsNr, CInt(line.ZeilenNr), CType(line.Werte, List(Of KDAusstattungWarenkorbZeilenWerte)), spalten)
                Case "2" 'change
                    ' The stored row is matched by ZeilenNr; if none is found, the change is
                    ' dropped.
                    Dim oldLine = (From z In linesKD Where z.ZeilenNr = line.ZeilenNr Select z).SingleOrDefault
                    If Not oldLine Is Nothing Then
                        For j As Integer = 0 To line.Werte.Count - 1
                            ' Only values that differ from the stored row are written, with one
                            ' update call per value.
                            If line.Werte(j).Wert <> oldLine.Werte(j).Wert Then
                                Dim spalte As KDMakroSpalteBase = spalten(j)
                                spalte.NachlesenTyp()
                                Dim wert As String = CStr(line.Werte(j).Wert)
                                If spalte.Typ IsNot Nothing Then
                                    If spalte.Typ.TypDb = "VARCHAR" And wert.Length > spalte.Typ.Länge Then
                                        wert = wert.Substring(0, spalte.Typ.Länge)
                                    End If
                                End If
                                Dim spalteTyp As String = ""
                                If Not spalte.Typ Is Nothing Then
                                    spalteTyp = spalte.Typ.TypDb
                                End If
                                ' The target column name comes from the position: j = 0 gives
                                ' "Bezeichnung" and j = 3 gives "Feld3". An unknown type is passed
                                ' as an empty string.
                                KDAusstattungProvider.AusstattungUpdate(xkKopf.MakroID, xkKopf.AusstattungsNr, CInt(line.ZeilenNr), wert, CStr(IIf(j > 0, "Feld" & j, "Bezeichnung")), spalteTyp)
                            End If
                        Next
                    End If
                Case "3" 'delete
                    KDAusstattungProvider.AusstattungDelete(xkKopf.MakroID, xkKopf.AusstattungsNr, CInt(line.ZeilenNr))
            End Select
        Next
        ' The equipment lock is released only after every posted row has been processed.
        KDAnlageProvider.AnlageSetGesperrt(xkKopf.AusstattungsNr, False)
    End Sub
#End Region
#Region "Deserialize"
    ''' <summary>
    ''' XmlSerializer throws InvalidOperationException when the posted string is not a valid
    ''' KDAusstattungWarenkorb document.
    ''' </summary>
    Private Shared Function DeserializeKDMakroStamm(ByVal austatt As String) As KDAusstattungWarenkorb
        Using reader As New System.IO.StringReader(austatt)
            Dim ser As New XmlSerializer(GetType(KDAusstattungWarenkorb))
            Return CType(ser.Deserialize(XmlReader.Create(reader)), KDAusstattungWarenkorb)
        End Using
    End Function
#End Region
End Class
