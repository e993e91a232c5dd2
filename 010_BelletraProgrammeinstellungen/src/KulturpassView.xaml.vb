' Keeps the culture pass settings pointing at a fixed article and a fixed customer address: it
' creates them on demand, or lets the user pick existing ones, then writes their numbers into two
' text boxes and shows their names as tooltips. BeimLaden stays True from construction until
' Loaded, so the checkbox handler does nothing before the view is shown. Checking the box after a
' yes answer creates whichever of the two is missing. Any article set here, whether created or
' picked, also gets one row in Kasse_ArtikelFuerAbschluss, and DCount checks first so the row is
' never added twice.
Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.WPF
Imports BelleTra.Artikel
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Adressen
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class KulturPassView
    Inherits VorgabeViewControl

    ''' <summary>
    ''' Set in the constructor and cleared in Loaded, so Checked events raised while the view is
    ''' being filled are ignored.
    ''' </summary>
    Private BeimLaden As Boolean
    Private BeimVerarbeiten As Boolean

    Public Sub New()
        ' Dieser Aufruf ist erforderlich für den Designer.
        InitializeComponent()
        BeimLaden = True
    End Sub

    Private Sub KulturPassView_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        BeimLaden = False
        Dim nummer As Long
        ' Non-numeric or empty text leaves the tooltip unchanged; "4711" looks up Suchname where
        ' Nummer=4711.
        If Not UtilInt.NumLeer(tbxKulturpass_KundenNummer.Text) AndAlso Long.TryParse(tbxKulturpass_KundenNummer.Text, nummer) Then
            tbxKulturpass_KundenNummer.ToolTip = SQLConnect.DLookUp("Suchname", "Adressen", "Nummer=" & nummer)
        End If
        If Not UtilInt.NumLeer(tbxKulturpass_ArtikelIdent.Text) AndAlso Long.TryParse(tbxKulturpass_ArtikelIdent.Text, nummer) Then
            tbxKulturpass_ArtikelIdent.ToolTip = SQLConnect.DLookUp("Matchcode", "Artikel", "ArtikelIdent=" & nummer)
        End If
    End Sub

    Private Sub ArtikelAnlegen()
        ' The lookup uses the same fixed Matchcode that a new article gets below, so a second run
        ' finds the earlier article instead of creating another.
        Dim artikelident As Long = CLng(SQLConnect.DLookUp("ArtikelIdent", "Artikel", "Matchcode='Kulturpass; Danke für Dein Interesse!'"))
        If UtilInt.NumLeer(artikelident) Then
            Dim artikel As New ArtikelBase
            artikel.AnlegenLeerSatz()
            artikel.Matchcode = "Kulturpass; Danke für Dein Interesse!"
            artikel.EigeneArtikelNummer = "Kultur"
            artikel.ISBN = ""
            artikel.Mwst = ArtikelBase.TypMwstArt.Steuersatz19Gastro
            artikel.VK = 0
            artikel.EK = 0
            artikel.Speichern()
        End If
        ' Neuen Artikel in Tabelle 'Kasse_ArtikelFuerAbschluss' anlegen
        artikelident = CLng(SQLConnect.DLookUp("ArtikelIdent", "Artikel", "Matchcode='Kulturpass; Danke für Dein Interesse!'"))
        If Not UtilInt.NumLeer(artikelident) Then
            tbxKulturpass_ArtikelIdent.Text = artikelident
            If SQLConnect.DCount("ArtikelID", "Kasse_ArtikelFuerAbschluss", "ArtikelID=" & artikelident) = 0 Then
                ' Created articles are registered with Typ 1, while articles picked through
                ' btnArtikelWählen get Typ 0.
                SQLConnect.RunSql("INSERT INTO Kasse_ArtikelFuerAbschluss (ArtikelID,Stück,Umsatz,Typ,Abschlussnummer, KontoNummer,Gutschein) Values (" & artikelident & ",0,0,1,1,'',1)", True, True, 30)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Creates the pick-up customer only if no address with that search name exists in group 1. If
    ''' one already exists, the text box is not filled here.
    ''' </summary>
    Private Sub KundeAnlegen()
        Dim intKundennummer As Long
        If SQLConnect.DCount("Nummer", "Adressen", "Gruppe=1 And SuchName='Kulturpass; Abholfach'") = 0 Then
            ' The new number is the group's highest number plus one, so a maximum of 1500 gives
            ' 1501.
            intKundennummer = SQLConnect.DMax("Nummer", "Adressen", "Gruppe=" & AdrGruppe.Kundengruppe) + 1
            If Not UtilInt.NumLeer(intKundennummer) Then
                SQLConnect.RunSql("INSERT INTO Adressen (Nummer,Gruppe,SuchName,Name1) Values (" & intKundennummer & ",1,'Kulturpass; Abholfach','Kulturpass')", True, True, 30)
            End If
            tbxKulturpass_KundenNummer.Text = intKundennummer
        End If

    End Sub

    Private Sub chkKulturPass_Checked(sender As Object, e As RoutedEventArgs)
        If BeimLaden Then Exit Sub

        ' Acts only when the box is checked and the dialog returns Yes; unchecking the box changes
        ' nothing.
        If chkKulturPass.IsChecked = True AndAlso EvrovanWpfMsgBox.ShowSimple("Die benötigten Artikel und Kundeinformationen werden jetzt angelegt", "Kunde und Artikel anlegen", "JA - anlegen", "NEIN - abbrechen") = MessageBoxResult.Yes Then
            If UtilInt.NumLeer(tbxKulturpass_ArtikelIdent) Then
                ArtikelAnlegen()
            End If
            If UtilInt.NumLeer(tbxKulturpass_KundenNummer) Then
                KundeAnlegen()
            End If
        End If
    End Sub


    Private Sub btnArtikelWählen_Click(sender As Object, e As RoutedEventArgs)

        Dim artikelident As Integer
        ' Opens the article search; an empty result leaves the fields untouched.
        artikelident = ArtikelBase.SuchenIdent("", EingrenzungSuche.Ohne, True, False, True, False)
        If Not UtilInt.NumLeer(artikelident) Then
            Dim artikel As New ArtikelBase
            artikel = ArtikelBase.getArtikelObject(artikelident)
            tbxKulturpass_ArtikelIdent.Text = artikel.ArtikelIdent
            tbxKulturpass_ArtikelIdent.ToolTip = artikel.Matchcode
            ' Neuen Artikel in Tabelle 'Kasse_ArtikelFuerAbschluss' anlegen
            If SQLConnect.DCount("ArtikelID", "Kasse_ArtikelFuerAbschluss", "ArtikelID=" & artikelident) = 0 Then
                SQLConnect.RunSql("INSERT INTO Kasse_ArtikelFuerAbschluss (ArtikelID,Stück,Umsatz,Typ,Abschlussnummer, KontoNummer,Gutschein) Values (" & artikelident & ",0,0,0,1,'',1)", True, True, 30)
            End If
        End If
    End Sub

    Private Sub btnKundeWählen_Click(sender As Object, e As RoutedEventArgs)
        ' If no address comes back from the search, number and tooltip stay as they were.
        Dim adr = Adresse.Suchen(AdrGruppe.Kundengruppe)
        If adr IsNot Nothing Then
            tbxKulturpass_KundenNummer.Text = adr.Nummer
            tbxKulturpass_KundenNummer.ToolTip = adr.SuchName
        End If
    End Sub

End Class
