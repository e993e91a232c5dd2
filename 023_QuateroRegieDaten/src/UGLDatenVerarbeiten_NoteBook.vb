' Lets the user pick files in a dialog, then moves each file flagged in GC_Dateien for the current
' program id into the send directory for this process number and passes its URL, name and size to
' Get_UGLDaten. All of this runs from the constructor that takes a process number.
Imports Quatero.Basis.Datentypen
Public Class UGLDatenVerarbeiten_NoteBook
    Public Property VorgangsNummer As String

    Private Function GC_DateienGewählt() As Boolean
        ' Counts flagged rows; NZ turns a null count into 0, so an empty selection gives False.
        Return UtilInt.NZ(RegieAuftrag.SqlConnector.DCount("Dateiname", "GC_Dateien", "ProgID='" & AllgemeineFunktionen.GetProgId() & "' AND Einspielen<>0"), 0) > 0
    End Function

    Private Sub UGLDateiWählen()
        Dim UGLDateiAuswahl = New QUATERO.GC_Dateien.UGLDateiAuswahl
        ' At the cloud location the dialog goes online immediately and allows online use only.
        If VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Cloud Then
            UGLDateiAuswahl.GleichOnlineGehen = True
            UGLDateiAuswahl.NurOnlineMöglich = True
            UGLDateiAuswahl.ShowDialog()
        Else
            UGLDateiAuswahl.ShowDialog()
        End If


        If GC_DateienGewählt() Then
            Dim dtTmp = RegieAuftrag.SqlConnector.GetData("SELECT Dateiname,URL, Groesse FROM GC_Dateien WHERE ProgID='" &
                 AllgemeineFunktionen.GetProgId() & "' AND Einspielen<>0")

            For Each x As DataRow In dtTmp.Rows
                Dim strToPath As String = AllgemeineFunktionen.GetDocSendeVerzeichnis(VorgangsNummer) & Basis.IxmeTo.UtilDienst.GetFileName(CStr(x("Dateiname")))
                ' An older copy is deleted first because CopyFile without overwrite throws if the
                ' target exists.
                If FileIO.FileSystem.FileExists(strToPath) Then
                    Kill(strToPath)
                End If
                If FileIO.FileSystem.FileExists(CStr(x("Dateiname"))) Then

                    FileIO.FileSystem.CopyFile(CStr(x("Dateiname")), strToPath)
                    ' The source is deleted only after the copy succeeds, so together these lines
                    ' move the file.
                    Kill(CStr(x("Dateiname")))
                    Dim oWK As EvrovanWarenKorb = New EvrovanWarenKorb(WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Cloud)
                    Dim oAuftragsdaten As EvrovanWarenKorb.AuftragsDaten = New EvrovanWarenKorb.AuftragsDaten(oWK)
                    ' Null URL or name becomes an empty string and a null size becomes 0.
                    If oAuftragsdaten.Get_UGLDaten(VorgangsNummer, UtilString.NZ(x("URL"), ""), UtilString.GetFileName(UtilString.NZ(x("DateiName"), "")), UtilInt.NZ(x("Groesse"), 0)) Then
                    End If

                End If
            Next
        End If

    End Sub


    Public Sub New()

    End Sub
    Public Sub New(ByVal VorgangsNummer As String)
        Me.VorgangsNummer = VorgangsNummer
        UGLDateiWählen()
    End Sub
End Class
