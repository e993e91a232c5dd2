' Loads the headers of article macros for HKZ '0000' into an observable list, and each header
' fetches its positions from ArtikelMakros only on first access. A position wraps its database row
' and can look up its article through Suche, returning the search only when the found record
' matches the row's dealer and article number. Option Compare Text makes the string comparisons in
' this file ignore case.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Artikel.Suchen

Public Class clsArtikelMakros
    Inherits ObservableCollection(Of clsArtikelMakros.ArtikelMakroKopf)

    Public Class ArtikelMakroKopf
        Public Overrides Function ToString() As String
            ' The display text of a header is its macro number.
            Return Nummer
        End Function

        Public Property HKZ As String
        Public Property Nummer As String
        Public Property Text As String
        Public Property Text2 As String
        Private objMakroPositionen As ObservableCollection(Of ArtikelMakroPosition)
        Public ReadOnly Property MakroPositionen As ObservableCollection(Of ArtikelMakroPosition)
            Get
                ' Positions are read once and then cached, so later changes in ArtikelMakros are
                ' not seen by this header. Quotes in HKZ and Nummer are doubled before going into
                ' the SQL text.
                If objMakroPositionen Is Nothing Then
                    'Bei ihm Rows getten, somit werden die Daten erst geholt wenn man auch wirklich welche braucht.
                    Dim tmpDT As DataTable = OpenDataset("SELECT * FROM ArtikelMakros WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND MakroNummer='" & Replace(Nummer, "'", "''") & "' ORDER BY ZeilenNummer").Tables(0)

                    objMakroPositionen = New ObservableCollection(Of ArtikelMakroPosition)

                    For Each tmprow As DataRow In tmpDT.Rows
                        objMakroPositionen.Add(New ArtikelMakroPosition(tmprow))
                    Next
                End If

                Return objMakroPositionen
            End Get
        End Property

        Public Sub New(AHKZ As String, ANummer As String, Bez As String, Bez2 As String)
            HKZ = AHKZ
            Nummer = ANummer
            Text = Bez
            Text2 = Bez2
        End Sub
    End Class

    Public Class ArtikelMakroPosition
        Public Property Row As DataRow
        Public ReadOnly Property Menge As Double
            Get
                ' A NULL quantity counts as 0.
                If IsDBNull(Row("Menge")) Then
                    Return 0
                Else
                    Return Row("Menge")
                End If
            End Get
        End Property
        Public Function GetProjektauftragKennung() As Integer
            ' Kennung starts at 0 and is returned after AB_KennungStringCheck has been called with
            ' it and the VKz_String text.
            Dim Kennung As Integer = 0
            Dim Param As String = NZ(Row("VKz_String"))
            evrovanProjektauftrag.AB_KennungStringCheck(Param, Kennung)
            Return Kennung
        End Function

        Public Function ArtikelSuchen(LangtextLesen As Boolean, RohstoffeKalkulieren As Boolean) As Suche
            Dim A As New Suche
            A.AufrufVonModul = ArtikelSuchenStored.eAufrufModule.Projekt
            A.HKZ = Row("Haendler")
            A.SuchIndex = ArtikelSuche.SuchIndexe.cnstArtikelNrSuche
            A.LangTextLesen = LangtextLesen
            A.Suchbegriff = Row("ArtikelNr").ToString
            A.Suchart = ArtikelSuchenStored.enumSuchRichtung.Exakt
            A.PreisPerBeruecksichtigen = True
            A.RohstoffeLesen = RohstoffeKalkulieren
            ' Copper handling is the opposite of raw-material calculation: with
            ' RohstoffeKalkulieren False, the search includes copper.
            A.MitKupfer = Not RohstoffeKalkulieren

            A.StartSatzSuche(False)

            ' The search counts as a hit only if a record came back and its HKZ and BestellNr
            ' equal the row's Haendler and ArtikelNr. Any other result gives Nothing.
            If (Not A.ArtikelSatz Is Nothing) AndAlso (A.AnzahlSaetze > 0) AndAlso (A.ArtikelSatz.HKZ = Row("Haendler")) AndAlso (A.ArtikelSatz.BestellNr = Row("ArtikelNr").ToString) Then
                Return A
            Else
                Return Nothing
            End If
        End Function

        Public Sub New(R As DataRow)
            Row = R
        End Sub
    End Class

    Public Sub New()
        Dim Tmp_DataSet As DataSet = OpenDataset("SELECT HKZ,MakroNummer,Bezeichnung FROM ArtikelMakro_Kopf" &
                                                 " WHERE HKZ='0000' ORDER BY MakroNummer")

        For Each tmprow As DataRow In Tmp_DataSet.Tables(0).Rows
            ' A row that throws while its header is being built is skipped, and the loop goes on
            ' with the next row. Text2 is always empty here.
            Try
                Add(New ArtikelMakroKopf(tmprow("HKZ"), tmprow("MakroNummer"), NZ(tmprow("Bezeichnung"), ""), ""))
            Catch ex As Exception

            End Try
        Next
    End Sub
End Class
