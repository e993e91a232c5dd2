' Keeps a print stack as rows of the Util_Druckstapel table, each scoped by the program ID read
' once in the constructor and by the current Progteil. Füllen adds one row per call, while the
' counting and delete methods act on all rows with the same ProgID and Progteil, so Progteil must
' be set before each call.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.SharedFunktionen

Public Class Util_Druckstapel
    'Funktionen für das Bearbeiten der Druckstapel
    Public Enum enProgrammteile
        Allgemein   '=inhalt aus der Auswahlmatrix
        Artikel
        Adressen
    End Enum

    'private Variabeln
    Private m_ID As Long
    Private m_ProgId As String
    'öffentlicher Objekte

    Public ReadOnly Property ID() As Long
        Get
            Return m_ID
        End Get
    End Property
    Public Property Progteil As enProgrammteile = enProgrammteile.Allgemein
    Public Property Schlüssel As Long

    Public Property Menge As Long = 1


    Public Function WerteVorhanden() As Boolean
        ' Single quotes in the program ID are doubled so the value stays one SQL string literal,
        ' and a null count becomes 0.
        Return NZ(Artikel_SqlConnector.SqlConnector.DCount("Schlüssel", "Util_Druckstapel",
                                        "ProgID='" & Replace(m_ProgId, "'", "''") & "' AND Progteil=" & NZ(Progteil)), 0) <> 0
    End Function
    Public Function AnzahlElemente() As Integer
        Return NZ(Artikel_SqlConnector.SqlConnector.DCount("Schlüssel", "Util_Druckstapel",
                                        "ProgID='" & Replace(m_ProgId, "'", "''") & "' AND Progteil=" & NZ(Progteil)), 0)
    End Function
    Public Sub Löschen()
        ' Removes the whole stack for this program and part, not a single key.
        Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Util_Druckstapel WHERE ProgID='" & Replace(m_ProgId, "'", "''") & "' AND Progteil=" & NZ(Progteil))
    End Sub
    Public Sub Füllen()
        Try
            ' A key of 0 adds no row.
            If NZ(Schlüssel, 0) = 0 Then
                Exit Sub
            End If

            Dim Sql As New SqlShortInsert("Util_Druckstapel")
            With Sql
                .AddFeldWithValue("ProgID", m_ProgId)
                .AddFeldWithValue("Progteil", NZ(Progteil))
                .AddFeldWithValue("Schlüssel", NZ(Schlüssel))
                ' Menge starts at 1, so a row counts once unless set otherwise.
                .AddFeldWithValue("Menge", NZ(Menge, 1))
                .Execute()
            End With
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()
        m_ProgId = GetProgId()
    End Sub
End Class
