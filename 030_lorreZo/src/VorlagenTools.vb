' Creates new form templates in the Auftrag_Formular_Neu table, either as a copy of an existing
' template or as a fresh one, and gives each new template default printer tray rows. Both public
' functions load existing templates and pick the new template number by counting up from 1 while
' the loaded rows' FormNummer values match. They then insert one row through the table adapter and
' return the number through the ByRef parameter. DruckerschachtInfoAnlegen runs after the insert,
' so it gets the new number and adds tray rows only if none exist yet.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class VorlagenTools
    ''' <summary>
    ''' Report kinds stored in BerichtArt; LL_PROJECT_LAST is an alias for the highest kind (6), and
    ''' LL_PROJECT_MASK is 15, the low four bits.
    ''' </summary>
    Public Enum VorlagenTyp
        LL_PROJECT_LABEL = 1
        LL_PROJECT_LIST = 2
        LL_PROJECT_CARD = 3
        LL_PROJECT_TOC = 4
        LL_PROJECT_IDX = 5
        LL_PROJECT_GTC = 6
        LL_PROJECT_LAST = LL_PROJECT_GTC
        LL_PROJECT_MASK = 15
    End Enum


    ''' <summary>
    ''' On entry intNeueVorlageID names the template to copy, and on exit it holds the new
    ''' template's number; with no declared return type the function returns True as Object.
    ''' </summary>
    Public Shared Function FormularVorlageKopieren(ByVal FormTypID As Long, ByRef intNeueVorlageID As Integer, _
                                              Optional ByVal lstPfad As String = "")

        '////////////////////////////////////////////////////////////////////////////////////////////
        ' Name:           FormularVorlageKopieren
        ' Beschreibung:   Eine Formular_Vorlage kopieren. Neue Nr. findet man in intNeueVorlageID
        '                 Absender aus alten Vorlage wird automatisch übernommen
        ' Parameter:      FormTypID, Format-Pfad
        ' Aufruf:         Vorlagen_Verwaltung
        '////////////////////////////////////////////////////////////////////////////////////////////

        Dim Formulartabelle As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim tblFormularvorlage As New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim Absender As String = ""

        'Kopieren einer Vorlage
        Formulartabelle.FillByFormNrVorlageNr(tblFormularvorlage, FormTypID, intNeueVorlageID)
        ' The counter walks the rows in the order the fill returned them and stops at the first
        ' gap, e.g. FormNummer 1, 2, 4 gives 3.
        intNeueVorlageID = 1
        For Each daten As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow In tblFormularvorlage.Rows
            If daten.FormNummer = intNeueVorlageID Then
                intNeueVorlageID = intNeueVorlageID + 1
            Else
                Exit For
            End If
        Next


        Dim drAllgemein As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow

        drAllgemein = tblFormularvorlage.NewRow
        For i As Integer = 0 To tblFormularvorlage.Columns.Count - 1
            ' Every column is copied from the first loaded row, so the source template must exist;
            ' with no rows, Rows(0) throws IndexOutOfRangeException. FormNummer is overwritten
            ' below.
            drAllgemein.Item(i) = tblFormularvorlage.Rows(0).Item(i)
        Next

        ' The copied layout file path is replaced only when a non-empty path is passed.
        If Not UtilString.IsStringLeer(lstPfad) Then drAllgemein.Formatdatei = lstPfad
        drAllgemein.FormNummer = intNeueVorlageID
        tblFormularvorlage.AddAuftrag_Formular_NeuRow(drAllgemein)
        Formulartabelle.Update(tblFormularvorlage)

        'Druckerschacht Verlage anlegen. Standard Drucker
        DruckerschachtInfoAnlegen(intNeueVorlageID, FormTypID)

        Return True


    End Function

    ''' <summary>
    ''' Returns the new template number through intNeueVorlageID and always returns True; BerichtArt
    ''' defaults to a list report.
    ''' </summary>
    Public Shared Function FormularVorlageAnlegen(ByVal FormTypID As Long, ByRef intNeueVorlageID As Integer, _
                                                 Optional ByVal LstPfad As String = "", _
                                                 Optional ByVal BerichtArt As VorlagenTyp = VorlagenTyp.LL_PROJECT_LIST) As Boolean

        Dim Formulartabelle As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim tblFormularvorlage As New tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
        Dim Absender As String = ""

        Formulartabelle.FillByFormNummer(tblFormularvorlage, FormTypID)
        intNeueVorlageID = 1
        For Each daten As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow In tblFormularvorlage.Rows
            If daten.FormNummer = intNeueVorlageID Then
                ' Keeps the sender of the last matching template that has one, so rows 1 (sender
                ' "A"), 2 (empty), 4 give number 3 and sender "A".
                If Not UtilString.IsStringLeer(daten.Absender) Then Absender = daten.Absender
                intNeueVorlageID = intNeueVorlageID + 1
            Else
                Exit For
            End If
        Next

        Dim drAllgemein As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow

        drAllgemein = tblFormularvorlage.NewRow
        ' The template number goes into FormNummer and the form type into FormStatus.
        drAllgemein.FormNummer = intNeueVorlageID
        drAllgemein.FormStatus = FormTypID
        drAllgemein.BerichtArt = BerichtArt

        drAllgemein.Absender = Absender
        drAllgemein.Formatdatei = LstPfad
        tblFormularvorlage.AddAuftrag_Formular_NeuRow(drAllgemein)
        Formulartabelle.Update(tblFormularvorlage)


        'Druckerschacht Verlage anlegen. Standard Drucker
        DruckerschachtInfoAnlegen(intNeueVorlageID, FormTypID)


        Return True


    End Function


    ''' <summary>
    ''' Adds two tray rows for "$GLOBAL$" on the "Standard" printer, tray 0, copies 1 to 99: one for
    ''' page 1 and one for pages 2 to 9999. If rows for this form type and template already exist,
    ''' nothing is written.
    ''' </summary>
    Private Shared Function DruckerschachtInfoAnlegen(ByVal VorlagenID As Long, ByVal FormTypID As Long)

        Dim TabelleDruckerschacht As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
        Dim tblFormularDrucker As New tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable

        TabelleDruckerschacht.FillByFormNrVorlageNr(tblFormularDrucker, FormTypID, VorlagenID)

        If tblFormularDrucker.Rows.Count = 0 Then

            Dim drDruckerschacht As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuRow
            drDruckerschacht = tblFormularDrucker.NewRow
            drDruckerschacht.RechnerName = "$GLOBAL$"
            drDruckerschacht.FormNummer = VorlagenID
            drDruckerschacht.FormStatus = FormTypID
            drDruckerschacht.VonExemplar = 1
            drDruckerschacht.BisExemplar = 99
            drDruckerschacht.VonSeite = 1
            drDruckerschacht.BisSeite = 1
            drDruckerschacht.Drucker = "Standard"
            drDruckerschacht.SchachtText = "Standard"
            drDruckerschacht.SchachtNr = 0
            drDruckerschacht.LetzteSeiteZuerst = False
            tblFormularDrucker.AddAuftrag_Formular_Druckerschacht_NeuRow(drDruckerschacht)
            ' Update is called after each row; because a successful Update accepts the changes,
            ' the second call writes only the second row.
            TabelleDruckerschacht.Update(tblFormularDrucker)

            drDruckerschacht = tblFormularDrucker.NewRow
            drDruckerschacht.RechnerName = "$GLOBAL$"
            drDruckerschacht.FormNummer = VorlagenID
            drDruckerschacht.FormStatus = FormTypID
            drDruckerschacht.VonExemplar = 1
            drDruckerschacht.BisExemplar = 99
            drDruckerschacht.VonSeite = 2
            drDruckerschacht.BisSeite = 9999
            drDruckerschacht.Drucker = "Standard"
            drDruckerschacht.SchachtText = "Standard"
            drDruckerschacht.SchachtNr = 0
            drDruckerschacht.LetzteSeiteZuerst = False
            tblFormularDrucker.AddAuftrag_Formular_Druckerschacht_NeuRow(drDruckerschacht)
            TabelleDruckerschacht.Update(tblFormularDrucker)
        End If


    End Function

End Class
