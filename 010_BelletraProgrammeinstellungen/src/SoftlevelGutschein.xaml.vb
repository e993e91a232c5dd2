' Manages the article used for Softlevel vouchers, whose identifier sits in a text box. That
' article can be created on demand with fixed values or picked from the existing articles. Either
' way it is entered once in Kasse_ArtikelFuerAbschluss. The BeimLaden flag stays set from
' construction until Loaded, which keeps the checkbox handler from prompting while initial values
' are bound. Alt+C in either password field toggles PasswortSichtbar on the
' SoftlevelGutscheinViewModel in DataContext and moves focus to the other field.
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports BelleTra.Artikel.Allgemein


Public Class SoftlevelGutscheinView
    Inherits VorgabeViewControl

    Dim BeimLaden As Boolean
    Dim BeimVerarbeiten As Boolean
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Stays True until Loaded, so Checked events raised while the view is being set up do not
        ' open the creation prompt.
        BeimLaden = True
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub SoftlevelGutscheineView_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded
        BeimLaden = False

        ' The article's Matchcode is looked up only when the text parses as a Long; any other text
        ' leaves the tooltip unchanged.
        If Not UtilInt.NumLeer(Me.tbxSoftlevel_Gutschhein_ArtikelIdent.Text) Then
            Dim ArtikelIdent As Long
            If Long.TryParse(Me.tbxSoftlevel_Gutschhein_ArtikelIdent.Text, ArtikelIdent) Then
                Me.tbxSoftlevel_Gutschhein_ArtikelIdent.ToolTip = SQLConnect.DLookUp("Matchcode", "Artikel", "ArtikelIdent=" & ArtikelIdent)
            End If
        End If

    End Sub
    Private Sub ArtikelAnlegen()
        Dim Artikelnummer As Long
        Dim Artikel As ArtikelBase


        ' The lookup uses the same Matchcode and own article number that are written below, so
        ' repeated calls reuse the existing article instead of creating a second one.
        Artikelnummer = SQLConnect.DLookUp("ArtikelIdent", "Artikel", "Matchcode='Softlevel-Gutschein' AND EigeneArtikelNummer='SLGS'")
        If UtilInt.NumLeer(Artikelnummer) Then
            Artikel = New BelleTra.Artikel.Allgemein.ArtikelBase
            Artikel.AnlegenLeerSatz()

            Artikel.Matchcode = "Softlevel-Gutschein"
            Artikel.EigeneArtikelNummer = "SLGS"
            Artikel.ISBN = ""
            Artikel.Mwst = ArtikelBase.TypMwstArt.Ohne
            Artikel.VK = 0.0
            Artikel.EK = 0.0
            Artikel.Speichern()
        Else
            Artikel = New BelleTra.Artikel.Allgemein.ArtikelBase(Artikelnummer)
            Artikel.Nachlesen(False)
        End If

        ' Read back from the object, so a newly created article supplies the identifier it
        ' received when saved.
        Artikelnummer = Artikel.ArtikelIdent

        If Not UtilInt.NumLeer(Artikelnummer) Then
            Me.tbxSoftlevel_Gutschhein_ArtikelIdent.Text = Artikelnummer

            ' The article is inserted only when no row exists for it yet, with zero quantity and
            ' turnover, Typ 1 and Gutschein 1.
            If SQLConnect.DCount("ArtikelID", "Kasse_ArtikelFuerAbschluss", "ArtikelID=" & Artikelnummer) = 0 Then
                SQLConnect.RunSql("INSERT INTO Kasse_ArtikelFuerAbschluss (ArtikelID,Stück,Umsatz,Typ,Abschlussnummer, KontoNummer,Gutschein) Values (" & Artikelnummer & ",0,0,1,1,'',1)", True, True, 30)
            End If
        End If


    End Sub
    Private Sub chkSoftlevel_Checked(sender As Object, e As Windows.RoutedEventArgs)
        If Not BeimLaden Then
            If Me.chkSoftlevel.IsChecked Then
                ' The article is created only when the user confirms with the Yes button;
                ' declining leaves everything unchanged.
                If EvrovanWpfMsgBox.ShowSimple("Die benötigten Artikelinformationen werden jetzt angelegt", "Kunde und Artikel anlegen", "JA - anlegen", "NEIN - abbrechen") = Windows.Forms.DialogResult.Yes Then
                    If UtilInt.NumLeer(Me.tbxSoftlevel_Gutschhein_ArtikelIdent) Then
                        Call ArtikelAnlegen()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnArtikelWählen_Click(sender As Object, e As Windows.RoutedEventArgs)
        Dim ArtikelItem As Integer
        Dim Artikel As ArtikelBase

        ArtikelItem = BelleTra.Artikel.Allgemein.ArtikelBase.SuchenIdent("", Nothing, True, False, True, False)
        ' An empty result from SuchenIdent leaves the text box and tooltip as they were.
        If UtilInt.NumLeer(ArtikelItem) = False Then
            Artikel = New ArtikelBase
            Artikel = ArtikelBase.getArtikelObject(ArtikelItem)
            Me.tbxSoftlevel_Gutschhein_ArtikelIdent.Text = Artikel.ArtikelIdent
            Me.tbxSoftlevel_Gutschhein_ArtikelIdent.ToolTip = Artikel.Matchcode

            If SQLConnect.DCount("ArtikelID", "Kasse_ArtikelFuerAbschluss", "ArtikelID=" & ArtikelItem) = 0 Then
                ' This is the same registration as in ArtikelAnlegen, except that Typ is written
                ' as 0 instead of 1.
                SQLConnect.RunSql("INSERT INTO Kasse_ArtikelFuerAbschluss (ArtikelID,Stück,Umsatz,Typ,Abschlussnummer, KontoNummer,Gutschein) Values (" & ArtikelItem & ",0,0,0,1,'',1)", True, True, 30)
            End If

        End If
    End Sub

    Private Sub psw_KeyDown(sender As Object, e As Windows.Input.KeyEventArgs) Handles psw.KeyDown
        Dim model As SoftlevelGutscheinViewModel
        Try
            ' WPF reports a key pressed together with Alt in SystemKey rather than Key, and
            ' Modifiers must equal Alt exactly, so Ctrl+Alt+C does not toggle.
            If e.SystemKey = Windows.Input.Key.C And Windows.Input.Keyboard.Modifiers = Windows.Input.ModifierKeys.Alt Then
                ' If DataContext is not a SoftlevelGutscheinViewModel, the resulting exception
                ' ends in the empty Catch and nothing toggles.
                model = Me.DataContext
                If model.PasswortSichtbar = True Then
                    model.PasswortSichtbar = False
                Else
                    model.PasswortSichtbar = True
                End If
                Me.pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As Windows.Input.KeyEventArgs)
        Dim model As SoftlevelGutscheinViewModel
        Try
            If e.SystemKey = Windows.Input.Key.C And Windows.Input.Keyboard.Modifiers = Windows.Input.ModifierKeys.Alt Then
                model = Me.DataContext
                If model.PasswortSichtbar = True Then
                    model.PasswortSichtbar = False
                Else
                    model.PasswortSichtbar = True
                End If
                Me.psw.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
