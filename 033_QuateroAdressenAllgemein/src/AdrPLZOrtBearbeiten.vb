' Dialog that edits the PLZ, Ort and Vorwahl fields of one AdressePLZ record. The constructor
' loads the record by ID, and Load copies its values into the text boxes. The save button writes
' them back, persists the record with Speichern and closes the form with OK. Every other way of
' closing ends as Cancel.
Imports Quatero.Basis.Datentypen.UtilString

Public Class AdrPLZOrtBearbeiten

    Public Sub New()
        ' An ID of -1 means no record is loaded, so AdressePLZToEdit stays Nothing.
        Me.New(-1)
    End Sub

    Public Sub New(ByVal nID As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If nID <> -1 Then 'id = -1 = Leere Adresse
            Me.AdressePLZToEdit = New AdressePLZ(nID)
            ' Nachlesen fills the object from its ID here, before Load copies its fields into the
            ' text boxes.
            Me.AdressePLZToEdit.Nachlesen()
        End If
    End Sub

    Private Sub AdrPLZOrt_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles Me.Load
        If Me.AdressePLZToEdit IsNot Nothing Then
            Me.txtPLZ.Text = NZ(Me.AdressePLZToEdit.PLZ)
            Me.txtOrt.Text = NZ(Me.AdressePLZToEdit.Ort)
            Me.txtVorwahl.Text = NZ(Me.AdressePLZToEdit.Vorwahl)
        End If
    End Sub

    Private Sub AdrPLZOrt_FormClosing(ByVal sender As System.Object, _
                                      ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close the save button did not mark as OK reports Cancel to the caller, for example
        ' Abbrechen or the window's close box.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnSpeichern.Click
        ' With no record (ID -1) the click changes nothing and the form stays open.
        If Me.AdressePLZToEdit IsNot Nothing Then
            Me.AdressePLZToEdit.PLZ = NZ(Me.txtPLZ.Text)
            Me.AdressePLZToEdit.Ort = NZ(Me.txtOrt.Text)
            Me.AdressePLZToEdit.Vorwahl = NZ(Me.txtVorwahl.Text)
            Me.AdressePLZToEdit.Speichern()
            ' This is set before Close, so FormClosing sees OK and keeps it.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

#Region "Eigenschaften"

    Public Property AdressePLZToEdit As AdressePLZ

#End Region

End Class
