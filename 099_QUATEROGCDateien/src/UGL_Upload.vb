' A form for sending a chosen file to a supplier's online account. On load it shows the file path
' passed to the constructor and lists the stored accounts that have a user name and password. The
' selected row fills the shared credential fields, and those fields plus an existing source file
' decide whether Start is enabled. An upload copies the file into the configured Datanorm
' client/server directory, passes that copy to Artikel_WebService.DatanormOnline, and deletes the
' copy once the upload succeeds. Because of Option Compare Text, the string comparisons in this
' class ignore case.
Option Compare Text
Imports Quatero.Artikel
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten

Public Class UGL_Upload
  Private SqlRe_OnlineFirmen As SqlConnectResult
  Private m_FirmenNummer As Long
  Private m_SHKKundenNummer As String
  Private m_SHKBenutzerName As String
  Private m_SHKPassWort As String
  Private m_ProgID As String
  Private m_Dateiname As String
  ''' <summary>
  ''' Start stays disabled until customer number, user name and password are all non-empty and the
  ''' source text box names a file that exists.
  ''' </summary>
  Private Sub StartEnabled()
    Start.Enabled = Not UtilString.IsStringLeer(m_SHKKundenNummer) _
    AndAlso Not UtilString.IsStringLeer(m_SHKBenutzerName) _
    AndAlso Not UtilString.IsStringLeer(m_SHKPassWort) _
    AndAlso Not UtilString.IsStringLeer(Quell_GCPfad.Text) _
    AndAlso IO.File.Exists(Quell_GCPfad.Text)

  End Sub

  ''' <summary>
  ''' Works only when a row is selected and its customer number is non-empty; otherwise the
  ''' credential fields keep their earlier values. The password is not in the grid query, so it is
  ''' looked up separately by the row's ID. When everything is valid and the grid has exactly two
  ''' rows, the user is asked whether to send at once; on Yes the upload runs and the form closes.
  ''' </summary>
  Private Sub ZugangsDatenSetzen()
    Dim UGLSenden As Quatero.Basis.Forms.EvrovanMsgBoxResult
    If grdWebFirmen.SelectedRows.Count > 0 Then
      If Not UtilString.IsStringLeer(grdWebFirmen.SelectedRows(0).Cells("KundenNummer").Value) Then
        m_FirmenNummer = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("Firmennummer").Value)
        m_SHKKundenNummer = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("KundenNummer").Value)
        m_SHKBenutzerName = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("Benutzer").Value)
        m_SHKPassWort = UtilString.NZ(Artikel_SqlConnector.SqlConnector.DLookUp("Passwort", "Händler_DatanormOnline", "ID=" & UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("ID").Value)))
        StartEnabled()
        If Start.Enabled AndAlso grdWebFirmen.RowCount = 2 Then
          UGLSenden = Basis.Forms.EvrovanMsgBox.Show("Soll die Datei jetzt versendet werden", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Datei senden", "Auswahl" _
                                  , "Datei direkt senden")
          If UGLSenden = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            DateiUpload()
            Me.Close()
          End If
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Selects the first row whose FirmenNummer matches, or the first row with an empty FirmenNummer,
  ''' whichever comes first in grid order. If neither exists, the selection is left unchanged. The
  ''' Long from GrdWebFirmenSetzen arrives here as its string form, for example 200067 becomes
  ''' "200067".
  ''' </summary>
  Private Sub GrdWebFirmenMarkieren(ByVal FirmenNummer As String)
    Dim Row As DataGridViewRow
    Dim RowIndex As Integer = 0
    Dim IndexTemp As Integer = -1
    For Each Row In grdWebFirmen.Rows
      If (UtilString.NZ(Row.Cells("FirmenNummer").Value, "") = FirmenNummer) Then
        Row.Selected = True
        IndexTemp = Row.Index
        Exit For
      ElseIf (UtilString.NZ(Row.Cells("FirmenNummer").Value, "") = "") Then
        Row.Selected = True
        IndexTemp = Row.Index
        Exit For
      End If
    Next
  End Sub
  ''' <summary>
  ''' Lists only the company numbers named in the query, and only rows whose user and password are
  ''' both non-empty. A FirmenNummer of 0 selects the first row; any other value goes through
  ''' GrdWebFirmenMarkieren. Both cases then load the credentials.
  ''' </summary>
  Private Sub GrdWebFirmenSetzen(Optional ByVal FirmenNummer As Long = 0)
    SqlRe_OnlineFirmen = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT ID,HKZ,FirmenNummer,FirmenBez as Firma, KundenNummer, Benutzer" & _
                         " FROM Händler_DatanormOnline " & _
                         " WHERE ((FirmenNummer>=200067 AND FirmenNummer<=200071) " & _
                         " OR FirmenNummer=200063 OR FirmenNummer=200156) " & _
                         "AND (isnull(Benutzer,'')<>'' AND isnull(Passwort,'')<>'')")
    grdWebFirmen.DataSource = SqlRe_OnlineFirmen.DataTable
    ' These columns are hidden but still read by ZugangsDatenSetzen through the selected row's
    ' cells.
    grdWebFirmen.Columns("ID").Visible = False
    grdWebFirmen.Columns("HKZ").Visible = False
    grdWebFirmen.Columns("FirmenNummer").Visible = False
    If grdWebFirmen.RowCount > 0 Then
      If FirmenNummer = 0 Then
        grdWebFirmen.Rows(0).Selected = True
        ZugangsDatenSetzen()
      Else
        GrdWebFirmenMarkieren(FirmenNummer)
        ZugangsDatenSetzen()
      End If
    End If
  End Sub

  Public Sub New(ByRef Dateiname As String)
    MyBase.New()
    InitializeComponent()
    ' The name is only stored here; UGL_Upload_Load copies it into the text box.
    m_Dateiname = UtilString.NZ(Dateiname)

  End Sub
  Private Sub Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
    Dim DateiDialog As New OpenFileDialog
    DateiDialog.Filter = "UGL Dateien (*.*)|*.*"
    DateiDialog.FilterIndex = 1
    DateiDialog.RestoreDirectory = True

    If DateiDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
      Quell_GCPfad.Text = DateiDialog.FileName
    End If
    ' Runs on cancel as well, so a path typed in earlier is checked again.
    StartEnabled()
  End Sub
  Private Function DateiAufServerKopieren(ByVal Datei As String) As String
    Dim PfadServer As String
    Dim Datanorm As Basis.Vorgaben.Artikel_Datanorm
    Datanorm = New Basis.Vorgaben.Artikel_Datanorm
    ' If the Datanorm paths fail the test, the settings page is opened, the global settings are
    ' read again, and an empty string is returned instead of a path.
    If Not Datanorm.DatanormPfadTesten(Artikel.VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer, Artikel.VorgabenVerwalten.globalVorgaben.Datanorm_PfadServer, False) Then
      Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Artikel, "Datanorm", True, Nothing, Nothing)
      VorgabenVerwalten.globalVorgabenNachlesen()
      Return ""
    Else
      PfadServer = Artikel.VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer
      ' A trailing backslash is added only to a non-empty directory; an empty setting leaves just
      ' the bare file name. Example: "\\srv\dn" plus "C:\x\a.ugl" gives "\\srv\dn\a.ugl".
      If Not UtilString.IsStringLeer(PfadServer) Then
        If Not PfadServer.EndsWith("\") Then
          PfadServer &= "\"
        End If
      End If
      PfadServer = PfadServer & IO.Path.GetFileName(Datei)
      ' An existing file of the same name is removed first, so the copy replaces it.
      If IO.File.Exists(PfadServer) Then
        IO.File.Delete(PfadServer)
      End If
      FileCopy(Datei, PfadServer)
      ' The path is returned only if the copy actually exists afterwards; otherwise the result is
      ' an empty string.
      If IO.File.Exists(PfadServer) Then
        Return PfadServer
      Else
        Return ""
      End If

    End If

  End Function
  ''' <summary>
  ''' Carries out the same test, path building and copy as DateiAufServerKopieren.
  ''' </summary>
  Private Function DateiVomServerKopieren(ByVal Datei As String) As String
    Dim PfadServer As String
    Dim Datanorm As Basis.Vorgaben.Artikel_Datanorm
    Datanorm = New Basis.Vorgaben.Artikel_Datanorm
    If Not Datanorm.DatanormPfadTesten(Artikel.VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer, Artikel.VorgabenVerwalten.globalVorgaben.Datanorm_PfadServer, False) Then
      Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Artikel, "Datanorm", True, Nothing, Nothing)
      VorgabenVerwalten.globalVorgabenNachlesen()
      Return ""
    Else
      PfadServer = Artikel.VorgabenVerwalten.globalVorgaben.Datanorm_PfadClientServer
      If Not UtilString.IsStringLeer(PfadServer) Then
        If Not PfadServer.EndsWith("\") Then
          PfadServer &= "\"
        End If
      End If
      PfadServer = PfadServer & IO.Path.GetFileName(Datei)
      If IO.File.Exists(PfadServer) Then
        IO.File.Delete(PfadServer)
      End If
      FileCopy(Datei, PfadServer)
      If IO.File.Exists(PfadServer) Then
        Return PfadServer
      Else
        Return ""
      End If

    End If

  End Function

  ''' <summary>
  ''' Returns True after a successful upload and False when the service reports failure. When the
  ''' source file is missing, it shows a message and falls through to True. Credentials are
  ''' refreshed from the selected row before the request object is filled.
  ''' </summary>
  Private Function DateiUpload()
    Dim SHKDaten As Quatero.Artikel.Daten.Artikel_WebService
    Dim Datenupload As Quatero.Artikel.Daten.Artikel_WebService.DatanormOnline
    Dim DateinameImNetz As String
    If IO.File.Exists(Me.Quell_GCPfad.Text) Then
      ZugangsDatenSetzen()
      SHKDaten = New Quatero.Artikel.Daten.Artikel_WebService
      SHKDaten.DateiTyp = 1
      SHKDaten.FirmenNummer = m_FirmenNummer
      SHKDaten.SHKConnect_KdnR = m_SHKKundenNummer
      SHKDaten.SHKConnect_BenutzerName = UtilString.NZ(m_SHKBenutzerName)
      SHKDaten.SHKConnect_Passwort = UtilString.NZ(m_SHKPassWort)

      Datenupload = New Quatero.Artikel.Daten.Artikel_WebService.DatanormOnline(SHKDaten)
      DateinameImNetz = DateiAufServerKopieren(Me.Quell_GCPfad.Text)
      Datenupload.Datei_Name = UtilString.NZ(DateinameImNetz)
      ' The network copy is deleted only after a successful upload; after a failure it stays in
      ' place.
      If Datenupload.DateiUpload() Then
        If IO.File.Exists(DateinameImNetz) Then
          IO.File.Delete(DateinameImNetz)
        End If
        Basis.Forms.EvrovanMsgBox.Show("Die Datei: " & Me.Quell_GCPfad.Text & " wurde erfolgreich übermittelt", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
        Return True
      Else
        Basis.Forms.EvrovanMsgBox.Show("Die Datei: " & Me.Quell_GCPfad.Text & " wurde nicht übermittelt", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
        Return False
      End If
    Else
      Basis.Forms.EvrovanMsgBox.Show("Die Datei: " & Me.Quell_GCPfad.Text & " konnte nicht gefunden werden", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
    End If
    Return True
  End Function
  ''' <summary>
  ''' The form closes whatever the upload result was.
  ''' </summary>
  Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click
    DateiUpload()
    Me.Close()
  End Sub

  Private Sub UGL_Upload_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    Me.Quell_GCPfad.Text = UtilString.NZ(m_Dateiname)
    ' Called without a company number, so the first grid row is selected.
    GrdWebFirmenSetzen()
  End Sub
End Class
