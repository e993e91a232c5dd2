' Fills the ArtikelUGS data from LagerKopf rows, using the public properties as filters.
' ArtikelUGSFüllen builds a WHERE clause with EingrenzungBasteln and loads the matching rows
' through SqlConnector. It then clears the existing ArtikelUGS entries and writes one record per
' row via UGSFelderBesetzen. The properties must be set before ArtikelUGSFüllen is called, since
' both the filter and the quantity calculation read AusgabeArt and MengenAusgabe. Errors are shown
' in a message box rather than passed to the caller.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar

Public Class Schnittstellen
    Public Property Lagernummer As Integer
    Public Property Von_HKZ As String = ""
    Public Property Bis_HKZ As String = ""
    Public Property Von_BestellNummer As String = ""
    Public Property Bis_BestellNummer As String = ""
    Public Property MengenAusgabe As eMengenAusgabe
    Public Enum eMengenAusgabe
        Maximal = 1
        Optimal = 2
        Bestand = 3
    End Enum
    Public Property AusgabeArt As eAusgabeArt
    Public Enum eAusgabeArt
        Bestand = 1
        Minimal = 2
    End Enum

    Private Function EingrenzungBasteln() As String
        ' Starting with "1=1" lets every later condition be appended as " AND ..." whether or not
        ' an earlier one was added.
        Dim sReturn As String = "1=1"

        If NumLeer(Lagernummer) = False Then
            sReturn &= " AND Lagernummer=" & Lagernummer
        End If

        ' Single quotes are doubled so the value stays one SQL string literal. The Von and Bis
        ' bounds are inclusive, and each may be set on its own.
        If IsStringLeer(Von_HKZ) = False Then
            sReturn &= " AND HKZ>='" & Replace(Von_HKZ, "'", "''") & "'"
        End If

        If IsStringLeer(Bis_HKZ) = False Then
            sReturn &= " AND HKZ<='" & Replace(Bis_HKZ, "'", "''") & "'"
        End If

        If IsStringLeer(Von_BestellNummer) = False Then
            sReturn &= " AND BestellNr>='" & Replace(Von_BestellNummer, "'", "''") & "'"
        End If

        If IsStringLeer(Bis_BestellNummer) = False Then
            sReturn &= " AND BestellNr<='" & Replace(Bis_BestellNummer, "'", "''") & "'"
        End If

        If AusgabeArt = eAusgabeArt.Bestand Then
            sReturn &= " AND Lagerbestand>0"
        Else
            sReturn &= " AND LagerBestand <= [Min Bestand] AND [Min Bestand]>0"
            Select Case MengenAusgabe
                Case eMengenAusgabe.Bestand
                    sReturn &= " AND LagerBestand > 0"
                Case eMengenAusgabe.Maximal
                    sReturn &= " AND [Max Bestand] > 0"
                Case eMengenAusgabe.Optimal
                    sReturn &= " AND [Opt Bestand] > 0"
            End Select
        End If

        Return sReturn
    End Function

    Private Sub UGSFelderBesetzen(r As DataRow, clsArtikelUGS As ArtikelUGS_Verarbeiten)
        Try
            clsArtikelUGS.InitUgsSatz() ' Initialien für Init-Satz bilden
            clsArtikelUGS.HKZ = UtilString.NZ(r("HKZ"))
            clsArtikelUGS.BestellNr = UtilString.NZ(r("BestellNr"))

            Dim dblBestand As Double = 0

            If AusgabeArt = eAusgabeArt.Bestand Then
                dblBestand = UtilDouble.NZ(r("Lagerbestand"))
            Else
                ' Example: Max Bestand 50 and Lagerbestand 8 give Menge 42, the amount needed to
                ' reach the maximum. If MengenAusgabe matches no branch, the quantity stays 0.
                If AusgabeArt = eAusgabeArt.Minimal Then
                    If MengenAusgabe = eMengenAusgabe.Maximal Then
                        dblBestand = UtilDouble.NZ(r("Max Bestand")) - UtilDouble.NZ(r("Lagerbestand"))
                    ElseIf MengenAusgabe = eMengenAusgabe.Optimal Then
                        dblBestand = UtilDouble.NZ(r("Opt Bestand")) - UtilDouble.NZ(r("Lagerbestand"))
                    ElseIf MengenAusgabe = eMengenAusgabe.Bestand Then
                        dblBestand = UtilDouble.NZ(r("Lagerbestand"))
                    End If
                End If
            End If

            clsArtikelUGS.Menge = UtilDouble.NZ(dblBestand)
            ' The catch covers only this row, so a failing row shows its message and the loop in
            ' ArtikelUGSFüllen carries on with the next one.
            clsArtikelUGS.Schreiben(Schreibart.Anlegen)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub ArtikelUGSFüllen()
        Dim clsArtikelUGS As ArtikelUGS_Verarbeiten

        Try
            clsArtikelUGS = New ArtikelUGS_Verarbeiten

            Dim sSQL As String = ""
            Dim dtAbzug As DataTable

            sSQL = EingrenzungBasteln()

            dtAbzug = SqlConnector.GetData("SELECT * FROM LagerKopf WHERE " & sSQL)

            ' Existing entries are deleted only when the query returned rows, so an empty result
            ' leaves the previous data in place.
            If dtAbzug Is Nothing = False AndAlso dtAbzug.Rows.Count > 0 Then
                clsArtikelUGS.ArtikelUGSLöschen(False)

                For Each r As DataRow In dtAbzug.Rows
                    UGSFelderBesetzen(r, clsArtikelUGS)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
