' Loads and saves the archiving settings for one form on one computer, stored in
' Auftrag_Formular_Druckerschacht_Neu as rows with negative VonExemplar values: -1 holds the
' archive printer and -2 marks direct PDF archiving. LoadDruckForm fills the controls and
' remembers the key values, and SaveDruckForm later reuses those values, so it must be called
' first. The FormNummer argument is matched against the FormStatus column and VorlageNr against
' the FormNummer column.
Option Compare Text
Imports Quatero.Basis.Datenbank

Public Class ufrmELOArchivierung
    Implements IFormGestaltungLoadSave

    Dim objDruckerListe As clsPrinterCollection
    ''' <summary>
    ''' Key values kept by LoadDruckForm; SaveDruckForm builds its DELETE and INSERT from them.
    ''' </summary>
    Dim intFormNummer As Integer
    Dim intVorlageNr As Integer
    Dim strRechnerName As String
    Public Property Dirty As Boolean Implements ILoadSave.Dirty

    ''' <summary>
    ''' Always True, so saving is never blocked by a check here.
    ''' </summary>
    Public Function CanSave() As Boolean Implements ILoadSave.CanSave
        Return True
    End Function

    ''' <summary>
    ''' Has an event-handler signature so it can be attached to control change events to set Dirty.
    ''' </summary>
    Private Sub SetDirty(sender As Object, e As EventArgs)
        Me.Dirty = True
    End Sub

    Public Property DatenProvider As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
    ''' <summary>
    ''' The setter clears the ArchivDrucker entries and adds one entry per printer's DeviceName.
    ''' Setting Nothing leaves the list empty.
    ''' </summary>
    Public Property DruckerListe As clsPrinterCollection
        Get
            Return objDruckerListe
        End Get
        Set(value As clsPrinterCollection)
            objDruckerListe = value
            ArchivDrucker.Items.Clear()
            If Not IsNothing(objDruckerListe) Then
                Dim objPrinter As clsPrinterInfo
                objDruckerListe.Reset()
                For Each objPrinter In objDruckerListe

                    ArchivDrucker.Items.Add(objPrinter.DeviceName)
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. PC'1 becomes
    ''' PC''1.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm
        Dim objData As DataSet
        Dim intSchacht As Integer = 0
        Dim cnn As SqlClient.SqlConnection
        cnn = SqlConnect.GetSqlConNeu
        ' Sorting by VonExemplar returns lower markers first (-3, -2, -1). Rows other than -1 and
        ' -2 are read but ignored.
        objData = SqlConnect.OpenDataset(cnn, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(RechnerName) & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar<=-1 ORDER BY VonExemplar, VonSeite")

        For Each objRow As DataRow In objData.Tables(0).Rows
            ' If no -1 or -2 row is found, the controls keep whatever state they already had.
            If objRow("VonExemplar") = -1 Then
                'Archivierung über Drucker
                ArchivDrucker.Text = objRow("Drucker")
            ElseIf objRow("VonExemplar") = -2 Then
                'Archivierung direkt als PDF
                blnArchivierungMitPDF.Checked = True
                ' For the PDF row, the LetzteSeiteZuerst column holds the "PDF immer neu" flag.
                blnPDFImmerNeu.Checked = objRow("LetzteSeiteZuerst")
            End If
        Next
        intFormNummer = FormNummer
        intVorlageNr = VorlageNr
        strRechnerName = RechnerName

        'Geänderter Beschriftung der Checkbox PDF Archivierung fürs Docbox
        If clsLLDruckDatenEmpfänger.DocboxArchivierung Then
            blnArchivierungMitPDF.Text = "PDF erstellen und in Docbox archivieren"
        Else
            blnArchivierungMitPDF.Text = "PDF erstellen und archivieren"
        End If
    End Sub

    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler

    End Sub

    ''' <summary>
    ''' Deletes and then reinserts the rows. -3 rows are kept, and nothing is written when no
    ''' printer text is set and PDF is unchecked. If only PDF is checked, a -1 row with an empty
    ''' Drucker is still written next to the -2 row. Both rows cover pages 1 to 32000.
    ''' </summary>
    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
        'Änderungen dokumentieren
        SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & SqlText(strRechnerName) & "' AND FormNummer=" & intVorlageNr & " AND FormStatus=" & intFormNummer & " AND VonExemplar<=-1" & " AND VonExemplar<>-3")
        'Die Archivierung wird nur abgespeichert, wenn auch wirklich etwas ausgewählt ist. Ansonsten löscht sich
        'diese Einstellung bei nicht aufgehängten Formularen
        If ArchivDrucker.Text <> "" OrElse blnArchivierungMitPDF.Checked Then
            'Archivierungsdrucker
            SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Druckerschacht_Neu(FormStatus,FormNummer,RechnerName,VonSeite,BisSeite,LetzteSeiteZuerst,VonExemplar,BisExemplar,Drucker,SchachtText) VALUES(" & String.Format("{0},{1},'{2}',1,32000,0,-1,-1,'{3}',''", intFormNummer, intVorlageNr, SqlText(strRechnerName), SqlText(ArchivDrucker.Text)) & ")")
            ' The -2 row stores 1 in LetzteSeiteZuerst when blnPDFImmerNeu is checked, otherwise
            ' 0.
            If blnArchivierungMitPDF.Checked Then
                'direkte PDF Archivierung
                SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Druckerschacht_Neu(FormStatus,FormNummer,RechnerName,VonSeite,BisSeite,LetzteSeiteZuerst,VonExemplar,BisExemplar,Drucker,SchachtText) VALUES(" & String.Format("{0},{1},'{2}',1,32000," & IIf(blnPDFImmerNeu.Checked, 1, 0) & ",-2,-2,'PDF Archivieren','PDF Archivieren'", intFormNummer, intVorlageNr, SqlText(strRechnerName)) & ")")
            End If
        End If

    End Sub

    Private Sub ufrmELOArchivierung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When only Docbox archiving is active, the printer choice and both labels are hidden,
        ' leaving only the PDF options.
        If clsLLDruckDatenEmpfänger.ELOArchivierung = False AndAlso clsLLDruckDatenEmpfänger.DocboxArchivierung Then
            EvrovanLabel1.Visible = False
            EvrovanLabel2.Visible = False
            ArchivDrucker.Visible = False
        End If
    End Sub

    Public Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox
    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen
End Class
