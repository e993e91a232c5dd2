' Estimates how long importing the Datanorm files flagged for import will take, extending the base
' Datanorm class. The estimate divides the files' total byte size by a stored throughput figure.
' If no throughput was measured yet, it may offer a timing run.
Imports Quatero.Basis.Datentypen

Public Class Datanorm
    Inherits Quatero.Artikel.Daten.Datanorm

    Public Overloads Function EinspielZeitErrechnen(Optional ByVal CheckObSchonGelaufen As Boolean = True) As Integer

        Dim sngEinspieldurchzeit As Double

        sngEinspieldurchzeit = Quatero.Artikel.Daten.Datanorm.GetEinspielDurchZeit

        ' Zero throughput means no measurement exists. -1 signals the timing dialog was just
        ' shown; 0 means no estimate.
        If sngEinspieldurchzeit = 0 Then

            If CheckObSchonGelaufen = True Then

                If Quatero.Basis.Forms.EvrovanMsgBox.Show("Es wurde noch keine Geschwindigkeitsmessung Ihres Systems durchgeführt. Diese wird für die Anzeige der vorrausichtlichen Einspielzeit benötigt.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Zeitmessung jetzt starten", "später durchführen", "Zeitmessung Dauer ca. 60 Sekunden") = vbYes Then

                    Dim objDatanormZeitErmitteln As New Quatero.Artikel.DatanormZeitErmitteln
                    Call objDatanormZeitErmitteln.ShowDialog()

                    Return -1

                Else

                    Return 0

                End If

            Else
                Return 0

            End If


        Else

            ' The total is not local, so it is reset before summing.
            GesamtGrößeDatanormDateien = 0

            Dim tblDateien As DataTable = Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector.GetData("SELECT * FROM DatanormDateienEingespielt WHERE Einspielen<>0")

            For Each rowDatei As DataRow In tblDateien.Rows

                ' Files missing on disk are skipped.
                If System.IO.File.Exists(rowDatei("Datei")) = True Then

                    GesamtGrößeDatanormDateien = GesamtGrößeDatanormDateien + UtilInt.NZ(FileLen(rowDatei("Datei")), 0)

                End If

            Next

            Dim lngEinspielZeit As Long

            If Not GesamtGrößeDatanormDateien <= 0 Then

                ' For example, 1,200,000 bytes at throughput 10,000 gives 120, then 2 after
                ' dividing by 60. Assigning to Long rounds it.
                lngEinspielZeit = GesamtGrößeDatanormDateien / sngEinspieldurchzeit / 60

            End If

            Return lngEinspielZeit

        End If

    End Function

    Public Sub New(ByVal Hkz As String)
        MyBase.New(Hkz)
    End Sub

    Public Sub New(hkz As String, frmDatanorm As Artikel_Datanorm)
        MyBase.New(hkz, frmDatanorm)
    End Sub
End Class
