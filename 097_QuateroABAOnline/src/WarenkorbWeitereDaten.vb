' Lets the user choose a PDF terms file and a PNG logo file, and stores both paths in
' VorgabenVerwalten.globalVorgaben under Warenkorb_AGBDatei and Warenkorb_LogoDatei. Both
' constructors call Init after InitializeComponent, which loads the stored paths into the text
' boxes. Every browse-button click and every TextDurchEingabeGeaendert event writes the box's
' current text back with VorgabenSchreiben and then calls Nachlesen.
Imports Quatero.Dokumente
Imports Quatero.Dokumente.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Dokumente.Ausgabe
Imports Quatero.RegieDaten
Imports Quatero.ABA_Online.Unterschrift
Imports Microsoft.Office

Public Enum MaskenStatus
  Ansehen
  Bearbeiten
  Anlegen
End Enum

''' <summary>
''' Chooses the filter in DateiWählen: PDF gets the PDF filter, and every other value gets the PNG
''' filter.
''' </summary>
Friend Enum DateiArt
  PDF = 1
  PNG = 2
End Enum

Public Class Warenkorb_WeitereDaten

    ''' <summary>
    ''' Öffnet einen OpenFileDialog um eine Datei auszuwählen
    ''' </summary>
    ''' <returns>Den Pfad zur Datei oder ""</returns>
    Private Function DateiWählen(ByVal Art As DateiArt) As String
        Dim DateiOpenDialog As System.Windows.Forms.OpenFileDialog = New OpenFileDialog()
        If Art = DateiArt.PDF Then
            DateiOpenDialog.Filter = "PDF Dateien (*.pdf)|*.pdf"
        Else
            DateiOpenDialog.Filter = "PNG Dateien (*.png)|*.png"
        End If
        DateiOpenDialog.FilterIndex = 2
        DateiOpenDialog.RestoreDirectory = True
        If DateiOpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return DateiOpenDialog.FileName
        Else
            ' A cancelled dialog returns an empty string, which the callers detect with
            ' IsStringLeer.
            Return ""
        End If
    End Function

    Private Sub Init()
        ' Both constructors call this after InitializeComponent, so the text boxes already exist
        ' when they are filled.
        Me.tbxAgbs.Text = VorgabenVerwalten.globalVorgaben.Warenkorb_AGBDatei
        Me.tbxLogo.Text = VorgabenVerwalten.globalVorgaben.Warenkorb_LogoDatei

        ' The hint is hidden only when an owning Warenkorb was passed in and its m_Standort is
        ' Notebook; the parameterless constructor leaves m_Warenkorb as Nothing, so Init does not
        ' change the hint.
        If Me.m_Warenkorb IsNot Nothing AndAlso Me.m_Warenkorb.m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.Notebook Then
            Me.lblHinweis.Visible = False
        End If
    End Sub

    Sub New(ByVal frmWarenkorb As Warenkorb)
        InitializeComponent()
        Me.m_Warenkorb = frmWarenkorb
        Init()
    End Sub
    Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private m_Warenkorb As Warenkorb

    Private Sub btnAgbsSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgbsSuchen.Click
        Dim Datei As String = DateiWählen(DateiArt.PDF)
        If IsStringLeer(Datei) = False Then
            tbxAgbs.Text = Datei
        End If
        ' This runs even when the dialog was cancelled, in which case the unchanged box text is
        ' written again.
        VorgabenVerwalten.globalVorgaben.VorgabenSchreiben("Warenkorb_AGBDatei", tbxAgbs.Text, "string", False)
        VorgabenVerwalten.globalVorgaben.Nachlesen()
    End Sub

    Private Sub btnLogoSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoSuchen.Click
        Dim Datei As String = DateiWählen(DateiArt.PNG)
        If IsStringLeer(Datei) = False Then
            tbxLogo.Text = Datei
        End If
        VorgabenVerwalten.globalVorgaben.VorgabenSchreiben("Warenkorb_LogoDatei", tbxLogo.Text, "string", False)
        VorgabenVerwalten.globalVorgaben.Nachlesen()
    End Sub

    ''' <summary>
    ''' Each time this event is raised, the typed path is written straight away, with no check on
    ''' the file type or whether the file exists.
    ''' </summary>
    Private Sub tbxAgbs_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAgbs.TextDurchEingabeGeaendert
        VorgabenVerwalten.globalVorgaben.VorgabenSchreiben("Warenkorb_AGBDatei", tbxAgbs.Text, "string", False)
        VorgabenVerwalten.globalVorgaben.Nachlesen()
    End Sub

    Private Sub tbxLogo_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxLogo.TextDurchEingabeGeaendert
        VorgabenVerwalten.globalVorgaben.VorgabenSchreiben("Warenkorb_LogoDatei", tbxLogo.Text, "string", False)
        VorgabenVerwalten.globalVorgaben.Nachlesen()
    End Sub

End Class
