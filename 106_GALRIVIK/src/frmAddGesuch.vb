' A Windows form where a user enters a search request for an article and sends it to the Belletra
' web service, either as a new request or as a change to an existing one. The parameterless
' constructor starts a new request, while the article constructor fills the text boxes from the
' article and switches to change mode. On Load, new mode clears everything, and change mode closes
' the form unless the logged-in online customer owns the request. The submit button validates the
' input, copies the fields into the shared artikelGesuch structure, asks for confirmation and then
' calls addGesuch in both modes.
Imports System.Windows.Forms
Imports BelleTra.WebService.SOAP
Imports Quatero.Artikel


Public Class frmAddGesuch
#Region "Member"
    ''' <summary>
    ''' The constructor, init and the submit handler all share this structure. Submit never sets
    ''' GesuchssGUID, so a GUID stored by the article constructor is still present when the request
    ''' is sent.
    ''' </summary>
    Private artikelGesuch As GesuchsStruct
    Private objUtil As New clsUtils
    ''' <summary>
    ''' Set only by the article constructor. It selects the ownership check in Load and the
    ''' confirmation branch in the submit handler.
    ''' </summary>
    Private isAendernModus As Boolean = False
#End Region

#Region " Geerbte Methoden überschreiben "

    Public Sub New()
        MyBase.New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Pre-fills the form from an existing article. It reads Autoren.Item(0) and Preise.Item(0), so
    ''' the article is expected to have at least one author and one price entry.
    ''' </summary>
    Public Sub New(ByVal artikel As clsBaseArtikel)
        MyBase.New()

        InitializeComponent()

        isAendernModus = True

        artikelGesuch = New GesuchsStruct
        With artikel
            txt_Autor.Text = .Autoren.Item(0).Name
            txt_Beschreibung.Text = .Zusatztext
            txt_ISBN.Text = .ISBN
            txt_MaxPreis.Text = CStr(.Preise.Item(0).VKBrutto)
            txt_SuchMenge.Text = .BELLETRA_MengeGesucht
            txt_Titel.Text = .Titel
            txt_Verlag.Text = .Verlag
        End With

        'einrichten der artikelgesuch aus den uebernehmenden daten
        artikelGesuch.GesuchssGUID = artikel.BELLETRA_GesuchsGUID
        ' The Load handler compares these stored customer values against the logged-in online
        ' customer.
        artikelGesuch.KdGruppe = CInt(artikel.BELLETRA_KundenGruppe)
        artikelGesuch.KdNummer = CInt(artikel.BELLETRA_KundenNr)
    End Sub

#End Region


    ''' <summary>
    ''' init revert all controls to their default-state
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub init()
        txt_Beschreibung.Clear()
        txt_Autor.Clear()
        txt_ISBN.Clear()
        txt_MaxPreis.Clear()
        txt_SuchMenge.Clear()
        txt_Titel.Clear()
        txt_Verlag.Clear()

        ' Replaces the structure with a fresh one, which drops the GUID and customer data of the
        ' previous request, so the next submit starts a new request.
        artikelGesuch = New GesuchsStruct
    End Sub

    Private Sub cmd_Bildauswahl_Click(sender As System.Object, e As System.EventArgs)
        Try
            Throw New NotImplementedException
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cmd_GesuchAbsenden_Click(sender As System.Object, e As System.EventArgs) Handles cmd_GesuchAbsenden.Click
        'check ob alle pflichtfelder ausgefüllt sind
        If checkAlleDatenVorhanden() Then
            'daten übernehmen
            artikelGesuch.Titel = txt_Titel.Text
            artikelGesuch.Autor = txt_Autor.Text
            artikelGesuch.Verlag = txt_Verlag.Text
            artikelGesuch.ISBN = txt_ISBN.Text
            ' CDec relies on checkAlleDatenVorhanden having already confirmed that the text is
            ' numeric.
            artikelGesuch.Menge = CDec(txt_SuchMenge.Text)

            artikelGesuch.Beschreibung = txt_Beschreibung.Text
            ' Dots are turned into commas before CDec, which parses using the current culture. For
            ' example, "12.50" becomes "12,50", which a comma-decimal culture reads as 12.5.
            artikelGesuch.MaxPreis = CDec(txt_MaxPreis.Text.Replace(".", ","))

            ' Every submitted request gets group 2 and the logged-in customer ID. In change mode
            ' this overwrites the values taken from the article, which Load has already checked
            ' for a match.
            artikelGesuch.KdGruppe = 2 'Online_Gruppe
            artikelGesuch.KdNummer = CInt(ObjectHandler.GlobaleVariablen.Online_KundenID)

            ' The end date is derived from the selected index: 0 adds 3 days, 1 adds 7, and 2 adds
            ' 14. Any other index, such as -1, leaves the end date at the current time.
            Dim anzeigeDauer As DateTime = Now()
            Select Case cmb_Anzeigedauer.SelectedIndex
                Case 0
                    anzeigeDauer = anzeigeDauer.AddDays(3)
                Case 1
                    anzeigeDauer = anzeigeDauer.AddDays(7)
                Case 2
                    anzeigeDauer = anzeigeDauer.AddDays(14)
            End Select

            artikelGesuch.AnzeigeDauer = anzeigeDauer

            'prüfen ob neues genertiertes gesuch eingestellt werden sollt
            If isAendernModus = False Then

                ' Only a vbYes answer sends the request. Any other answer just shows a cancel
                ' notice.
                Dim boxResult As Integer = objUtil.showMessageYesNo("Soll das Gesuch nun eingestellt werden?", "Gesuch einstellen", "Gesuch jetzt einstellen", "Gesuch nicht einstellen", MessageBoxStyle.Standard)
                If boxResult = vbYes Then
                    'Hier wird der webservice aufgerufen
                    Dim objBelletraAPI As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, SuchArt.DB_BELLETRA_GESUCHE, False, False)

                    'Webservice wurde korrekt ausgeführt
                    If objBelletraAPI.addGesuch(artikelGesuch) Then
                        objUtil.showPushInfo("Ihr Gesuch wurde erfolgreich eingestellt.", 10)
                        ' After a successful send, answering yes runs init so the form can take
                        ' another request; answering no closes the form.
                        boxResult = objUtil.showMessageYesNo("Wollen Sie weitere Gesuche einstellen?", "Sammeln", "Weiteres Gesuch einstellen", "Kein weiteres Gesuch einstellen", MessageBoxStyle.Standard)
                        If boxResult = vbYes Then
                            init()
                        Else
                            Me.Close()
                        End If
                    Else
                        'Webservice hatte nicht den gewünschten Effekt
                        objUtil.showMessageOK("Beim Einstellen Ihres Gesuchs ist ein Fehler aufgetreten, bitte versuchen Sie es später erneut.", "Unbekannter Fehler")
                    End If
                Else
                    objUtil.showPushInfo("Einstellen des Gesuchs durch den benutzer abgebrochen.", 10)
                End If
            Else
                'Hier wird der webservice zum ändern des gesuchs aufgerufen
                Dim boxResult As Integer = objUtil.showMessageYesNo("Soll das Gesuch nun geändert werden?", "Gesuch ändern", "Gesuch ändern", "Ändern abbrechen", MessageBoxStyle.Standard)
                If boxResult = vbYes Then
                    'Hier wird der webservice aufgerufen
                    Dim objBelletraAPI As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, SuchArt.DB_BELLETRA_GESUCHE, False, False)
                    ' Change mode also calls addGesuch. The request it sends still carries the
                    ' GUID set by the article constructor.
                    If objBelletraAPI.addGesuch(artikelGesuch) Then
                        objUtil.showPushInfo("Ihr Gesuch wurde erfolgreich geändert.", 10)
                        Me.Close()
                    Else
                        objUtil.showMessageOK("Beim Ändern Ihres Gesuchs ist ein Fehler aufgetreten, bitte versuchen Sie es später erneut.", "Unbekannter Fehler")
                    End If
                Else
                    objUtil.showPushInfo("Ändern des Gesuchs durch den benutzer abgebrochen.", 10)
                End If
            End If
        End If
        
    End Sub

    ''' <summary>
    ''' Diese Methode überprüft ob alle benötigten Daten zum Gesucheinstellen vorhanden sind
    ''' </summary>
    ''' <returns>Boolean ob alle Felder vernünftig ausgefüllt sind</returns>
    ''' <remarks></remarks>
    Private Function checkAlleDatenVorhanden() As Boolean

        ' The checks run in order, and the first failure shows a 5-second notice and returns
        ' False, so each click reports only one problem.
        If Trim(txt_Titel.Text) = "" Then
            Me.objUtil.showPushInfo("Titel darf nicht leer sein", 5)
            Return False
        End If

        If Trim(txt_MaxPreis.Text) = "" Then
            Me.objUtil.showPushInfo("Preis darf nicht leer sein", 5)
            Return False
        End If

        ' IsNumeric checks the raw text, before the dot-to-comma replacement that the submit
        ' handler applies.
        If Not IsNumeric(txt_MaxPreis.Text) Then
            Me.objUtil.showPushInfo("Der eingegebene Preis ist keine Zahl", 5)
            Return False
        End If

        If Trim(txt_SuchMenge.Text) = "" Then
            Me.objUtil.showPushInfo("Suchmenge darf nicht leer sein", 5)
            Return False
        End If

        If Not IsNumeric(txt_SuchMenge.Text) Then
            Me.objUtil.showPushInfo("Die eingegebene Suchmenge ist keine Zahl", 5)
            Return False
        End If

        If Trim(txt_Beschreibung.Text) = "" Then
            Me.objUtil.showPushInfo("Artikelbeschreibung darf nicht leer sein", 5)
            Return False
        End If

        If Trim(txt_Autor.Text) = "" Then
            Me.objUtil.showPushInfo("Autor darf nicht leer sein", 5)
            Return False
        End If

        Return True
    End Function

    Private Sub frmAddGesuch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Me.isAendernModus = False Then
            Me.init()
        Else
            'prüfen ob der aktuell angemeldete nutzer das gesuch einstellen darf
            If artikelGesuch.KdNummer <> CDbl(ObjectHandler.GlobaleVariablen.Online_KundenID) Or artikelGesuch.KdGruppe <> 2 Then
                Me.objUtil.showPushInfo("Sie haben keine Berechtigng dises Angebot zu ändern", 10)
                Me.Close()
            End If
        End If
        ' Positions the form relative to the main form. It then defaults the display duration to
        ' index 1, which the submit handler maps to 7 days.
        Me.objUtil.setlocation(Me, ObjectHandler.MainForm)
        Me.cmb_Anzeigedauer.SelectedIndex = 1
    End Sub
End Class
