' Edits the PDF archiving and mail settings of one template and form status pair: LoadDruckForm
' fills the controls from Auftrag_Formular_Neu, and SaveDruckForm writes them back. A ZUGFeRD
' checkbox is not a column there; it is kept as a marker row in
' Auftrag_Formular_Druckerschacht_Neu with VonExemplar=-3. LoadDruckForm must run before
' SaveDruckForm, because it stores the two keys that the save statements filter on. After loading,
' change handlers set Dirty, and RemoveEventHandler detaches them. Option Compare Text makes the
' string comparisons here case-insensitive, including the Select Case in SaveDruckForm.
Option Compare Text
Imports Quatero.Controls
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Basis.Datenbank
Public Class ufrmMailPDFArchivierung
    Implements IFormGestaltungLoadSave

    Private objDatenProvider As clsBaseLLDatenProvider
    ''' <summary>
    ''' Receives the FormNummer argument but is matched against the FormStatus column; intVorlageNr
    ''' is matched against the FormNummer column.
    ''' </summary>
    Private intFormNummer As Integer
    Private intVorlageNr As Integer

    Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        CanSave = True
    End Function

    ''' <summary>
    ''' Set to True by SetDirty on any watched control change and reset to False at the end of
    ''' LoadDruckForm.
    ''' </summary>
    Property Dirty() As Boolean Implements IFormGestaltungLoadSave.Dirty


    Private Sub SetDirty(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    ''' <summary>
    ''' The setter copies PDFDateiname's IntellisenseBox into MailBetreff and MailText after
    ''' PDFDateiname has its provider, so the three text fields share one list box.
    ''' </summary>
    Public Property DatenProvider() As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
        Get
            DatenProvider = objDatenProvider
        End Get
        Set(ByVal Value As clsBaseLLDatenProvider)
            objDatenProvider = Value
            PDFDateiname.DatenProvider = Value
            PDFDateinameKopie.DatenProvider = Value
            MailBetreff.IntellisenseBox = PDFDateiname.IntellisenseBox
            MailText.IntellisenseBox = PDFDateiname.IntellisenseBox
            MailBetreff.DatenProvider = Value
            MailText.DatenProvider = Value
        End Set
    End Property

    Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm

        intFormNummer = FormNummer
        intVorlageNr = VorlageNr

        ' The checkbox is shown only for these six form statuses; SaveDruckForm writes the marker
        ' row only while it is visible.
        blnZUGFeRDEnabled.Visible = FormNummer = 60 OrElse FormNummer = 70 OrElse FormNummer = 80 OrElse FormNummer = 100 OrElse FormNummer = 110 OrElse FormNummer = 120

        ' Only the existence of the marker row matters: any matching row checks the box, and no
        ' row leaves it unchecked.
        Dim ds As DataSet = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='$GLOBAL$' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar=-3")

        blnZUGFeRDEnabled.Checked = ds.Tables(0).Rows.Count > 0

        ds.Clear()

        ds = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM Auftrag_Formular_Neu WHERE FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer)

        ' When no settings row exists, the controls keep whatever text they already had.
        If ds.Tables(0).Rows.Count > 0 Then

            With ds.Tables(0).Rows(0)

                PDFDateinameKopie.Text = .Item("PDFArchivDatei").ToString
                PDFDateiname.Text = .Item("PDFDateinameMailVersand").ToString
                MailBetreff.Text = .Item("PDFMailBetreff").ToString
                MailText.Text = .Item("PDFMailText").ToString

                ' DBNull and any value other than 1 or 2 show "Nein". On save, "Nein" maps to 0,
                ' so a DBNull column becomes 0 after the next save.
                If IsDBNull(.Item("PDFWeiterverarbeitung")) Then
                    ArtWeiterVerarbeitung.Text = "Nein"
                ElseIf .Item("PDFWeiterverarbeitung") = 1 Then
                    ArtWeiterVerarbeitung.Text = "automatische PDF Archivierung"
                ElseIf .Item("PDFWeiterverarbeitung") = 2 Then
                    ArtWeiterVerarbeitung.Text = "PDF Archivierung mit Nachfrage"
                Else
                    ArtWeiterVerarbeitung.Text = "Nein"
                End If

            End With

        End If

        ' Handlers are attached only after the controls are filled, so loading itself does not
        ' mark the form dirty.
        AddHandler PDFDateinameKopie.TextChanged, AddressOf SetDirty
        AddHandler PDFDateiname.TextChanged, AddressOf SetDirty
        AddHandler MailBetreff.TextChanged, AddressOf SetDirty
        AddHandler MailText.TextChanged, AddressOf SetDirty
        AddHandler ArtWeiterVerarbeitung.TextChanged, AddressOf SetDirty
        AddHandler blnZUGFeRDEnabled.CheckedChanged, AddressOf SetDirty

        Dirty = False
    End Sub

    Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = SqlConnect.GetSqlConNeu
        Cmd.CommandType = CommandType.Text
        ' This is an UPDATE only. If no row matches the two keys, nothing is written, but the
        ' ZUGFeRD marker below is still deleted and possibly re-inserted.
        Cmd.CommandText = "UPDATE Auftrag_Formular_Neu SET PDFArchivDatei=@PDFDateiname,PDFDateinameMailVersand=@PDFDateinameMailVersand,PDFMailBetreff=@PDFMailBetreff,PDFMailText=@PDFMailText,PDFWeiterverarbeitung=@PDFWeiterverarbeitung WHERE FormStatus=" & intFormNummer & " AND FormNummer=" & intVorlageNr


        With Cmd.Parameters
            .Add("@PDFDateiname", SqlDbType.VarChar, 255)
            .Add("@PDFDateinameMailVersand", SqlDbType.VarChar, 255)
            .Add("@PDFMailBetreff", SqlDbType.VarChar, 255)
            .Add("@PDFMailText", SqlDbType.Text)
            .Add("@PDFWeiterverarbeitung", SqlDbType.SmallInt)


            ' Blank or whitespace-only names are stored as an empty string instead of going
            ' through MakeDateinameAllgemein.
            If PDFDateinameKopie.Text.Trim <> "" Then
                .Item("@PDFDateiname").Value = ProgVars.MakeDateinameAllgemein(PDFDateinameKopie.Text)
            Else
                .Item("@PDFDateiname").Value = ""
            End If

            If PDFDateiname.Text.Trim <> "" Then
                .Item("@PDFDateinameMailVersand").Value = ProgVars.MakeDateinameAllgemein(PDFDateiname.Text)
            Else
                .Item("@PDFDateinameMailVersand").Value = ""
            End If

            .Item("@PDFMailBetreff").Value = MailBetreff.Text
            .Item("@PDFMailText").Value = MailText.Text

            ' The stored code is chosen by the visible text, the reverse of the mapping in
            ' LoadDruckForm. For example, "automatische PDF Archivierung" becomes 1, and "Nein" or
            ' any unknown text becomes 0.
            Select Case ArtWeiterVerarbeitung.Text
                Case "automatische PDF Archivierung"
                    .Item("@PDFWeiterverarbeitung").Value = 1
                Case "PDF Archivierung mit Nachfrage"
                    .Item("@PDFWeiterverarbeitung").Value = 2
                Case Else
                    .Item("@PDFWeiterverarbeitung").Value = 0
            End Select


        End With

        Cmd.ExecuteNonQuery()

        ' The marker row is deleted first and then re-inserted only when the box is visible and
        ' checked, so repeated saves leave at most one row from this form. Unlike the load query,
        ' this delete does not filter on RechnerName.
        SqlConnect.RunSql("DELETE FROM Auftrag_Formular_Druckerschacht_Neu WHERE FormNummer=" & intVorlageNr & " AND FormStatus=" & intFormNummer & " AND VonExemplar=-3")

        If blnZUGFeRDEnabled.Visible Then
            If blnZUGFeRDEnabled.Checked Then
                ' The inserted values match what LoadDruckForm looks for: RechnerName '$GLOBAL$'
                ' and VonExemplar -3. The other columns get fixed values, with pages 1 to 32000
                ' and 'ZUGFeRD' as printer and tray text.
                Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Auftrag_Formular_Druckerschacht_Neu(" &
                                      String.Format("FormStatus,FormNummer,RechnerName,VonSeite,BisSeite,LetzteSeiteZuerst,VonExemplar,BisExemplar,Drucker,SchachtText") &
                    ") VALUES(" &
                        String.Format("{0},{1},'$GLOBAL$',1,32000,1,-3,-3,'ZUGFeRD','ZUGFeRD'", intFormNummer, intVorlageNr) &
                    ")")
            End If
        End If
    End Sub

    Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        RemoveHandler PDFDateinameKopie.TextChanged, AddressOf SetDirty
        RemoveHandler PDFDateiname.TextChanged, AddressOf SetDirty
        RemoveHandler MailBetreff.TextChanged, AddressOf SetDirty
        RemoveHandler MailText.TextChanged, AddressOf SetDirty
        RemoveHandler ArtWeiterVerarbeitung.TextChanged, AddressOf SetDirty
        RemoveHandler blnZUGFeRDEnabled.CheckedChanged, AddressOf SetDirty
    End Sub

    Private Sub ufrmMailPDFArchivierung_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Gives each group box equal margins on both sides. For example, a form width of 600 with
        ' Left 8 gives a width of 600 - 16 = 584.
        EvrovanGroupBox1.Width = Me.Width - 2 * EvrovanGroupBox1.Left
        EvrovanGroupBox2.Width = Me.Width - 2 * EvrovanGroupBox2.Left

        PDFDateinameKopie.Width = EvrovanGroupBox1.Width - PDFDateinameKopie.Left - 10
        PDFDateiname.Width = EvrovanGroupBox1.Width - PDFDateiname.Left - 10
        ' These widths use PDFDateiname.Left and the width of EvrovanGroupBox1 so that the right
        ' edges line up. Both group boxes have the same Left and therefore the same width.
        ArtWeiterVerarbeitung.Width = EvrovanGroupBox1.Width - PDFDateiname.Left - 10
        MailBetreff.Width = EvrovanGroupBox1.Width - PDFDateiname.Left - 10

        ' Leaves room under the second group box for LabelF4 with 10-pixel gaps. For example,
        ' Height 400, Top 150 and a label height of 13 give 400 - 150 - 10 - 13 - 10 = 217.
        EvrovanGroupBox2.Height = Me.Height - EvrovanGroupBox2.Top - 10 - LabelF4.Height - 10

        MailText.Width = EvrovanGroupBox1.Width - PDFDateiname.Left - 10
        MailText.Height = EvrovanGroupBox2.Height - MailText.Top - 10 - LabelF4.Height - 10

        ' Places the hint label 10 pixels below the resized group box, inside the space reserved
        ' above.
        LabelF4.Top = EvrovanGroupBox2.Bottom + 10
    End Sub

    ''' <summary>
    ''' The getter reads PDFDateiname's box, and the setter assigns the same box to the three fields
    ''' that use placeholders. PDFDateinameKopie is left unchanged.
    ''' </summary>
    Public Property IntellisenseBox() As IntellisenseListBox Implements IFormGestaltungLoadSave.IntellisenseBox
        Get
            IntellisenseBox = PDFDateiname.IntellisenseBox
        End Get
        Set(ByVal Value As IntellisenseListBox)
            PDFDateiname.IntellisenseBox = Value
            MailBetreff.IntellisenseBox = Value
            MailText.IntellisenseBox = Value
        End Set
    End Property

    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

    ''' <summary>
    ''' Marks the shared list box for file-name variables and binds it to the FileName part of
    ''' PDFDateiname. The mail fields' Enter handlers clear this flag through the same PDFDateiname
    ''' box, which works because the boxes are shared.
    ''' </summary>
    Private Sub PDFDateiname_Enter(sender As System.Object, e As System.EventArgs) Handles PDFDateiname.Enter
        PDFDateiname.IntellisenseBox.VariablenFürDateinameerzeugung = True
        PDFDateiname.IntellisenseBox.evrovanParentRTFControl = PDFDateiname.FileName
        LabelF4.Visible = True
    End Sub

    ''' <summary>
    ''' Points the shared list box at the subject field and turns off file-name mode before showing
    ''' the hint.
    ''' </summary>
    Private Sub MailBetreff_Enter(sender As System.Object, e As System.EventArgs) Handles MailBetreff.Enter
        PDFDateiname.IntellisenseBox.VariablenFürDateinameerzeugung = False
        MailBetreff.IntellisenseBox.evrovanParentRTFControl = MailBetreff
        LabelF4.Visible = True
    End Sub

    ''' <summary>
    ''' Same switch as for the subject field, but binds the list box to the mail body.
    ''' </summary>
    Private Sub MailText_Enter(sender As System.Object, e As System.EventArgs) Handles MailText.Enter
        PDFDateiname.IntellisenseBox.VariablenFürDateinameerzeugung = False
        MailText.IntellisenseBox.evrovanParentRTFControl = MailText
        LabelF4.Visible = True
    End Sub

    ''' <summary>
    ''' The hint label is visible only while one of the placeholder fields has focus. It is also
    ''' hidden when the processing selector gains focus.
    ''' </summary>
    Private Sub MailText_LostFocus(sender As System.Object, e As System.EventArgs) Handles MailText.LostFocus
        LabelF4.Visible = False
    End Sub

    Private Sub MailBetreff_LostFocus(sender As System.Object, e As System.EventArgs) Handles MailBetreff.LostFocus
        LabelF4.Visible = False
    End Sub

    Private Sub PDFDateiname_LostFocus(sender As System.Object, e As System.EventArgs) Handles PDFDateiname.LostFocus
        LabelF4.Visible = False
    End Sub

    Private Sub ArtWeiterVerarbeitung_GotFocus(sender As System.Object, e As System.EventArgs) Handles ArtWeiterVerarbeitung.GotFocus
        LabelF4.Visible = False
    End Sub

    Private Sub FileSelectionMitPlatzhalterTextBox1_Load(sender As System.Object, e As System.EventArgs)

    End Sub
End Class
