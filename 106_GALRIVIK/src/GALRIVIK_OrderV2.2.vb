' Windows Forms dialog that lists orders from an order database and shows the positions of a
' chosen order. The constructor stores the settings, hands one shared database object to a
' clsBestellen instance and opens the database only if it already exists; InitSQL builds it from
' .ord files when it does not. On Load the order data path is checked first, and order heads are
' loaded into grdOrders only if that check passes. loadPositions fills grdPositionen for one
' order, applying the two-letter status filter from cmb_StatusFilter to each position and
' colouring rows.
Imports Quatero.Basis
Imports Quatero.Ausgabe
Imports System.IO
Imports Quatero.Basis.Forms

Partial Public Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

    Private objutil As New clsUtils
    Private blnKeyPressed As Boolean = False
    Private objXML As New clsXML
    Private objViews As New clsSetViews
    Private blnMitArchivierte As Boolean = False
    Private objCOnvert As New clsConvert
    ''' <summary>
    ''' Set by the Show overload before the base Show runs, so the Load handler can read it.
    ''' </summary>
    Private initialMengeBrenzen As Boolean = False
    Private noclose As Boolean = False

    Private WithEvents objBestellen As clsBestellen
    ''' <summary>
    ''' The constructor passes this same instance to clsBestellen, so the form and that object work
    ''' on one database object.
    ''' </summary>
    Private WithEvents objDB As New clsBestellungDB

#Region "Public properties"
    Public Property SofortBestOK() As Boolean
        Get
            Return blnSofortBestOK
        End Get
        Set(ByVal value As Boolean)
            blnSofortBestOK = value
        End Set
    End Property

    Public Property SofortBestLief() As Boolean
        Get
            Return blnSofortBestLief
        End Get
        Set(ByVal value As Boolean)
            blnSofortBestLief = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' settingsOrder must be assigned first, because clsBestellen and the folder check both read
    ''' it.
    ''' </summary>
    Public Sub New(settings As clsSettingsOrder)
        ' This call is required by the designer.
        InitializeComponent()
        settingsOrder = settings
        objBestellen = New clsBestellen(Me, settingsOrder, objDB)
        ' Add any initialization after the InitializeComponent() call.
        objutil.checkAndCreateFolder(settingsOrder.PfadBestelldaten & "archived\")
        objutil.LoadEvrovanDatagridOptions(Me.grdPositionen)
        objutil.LoadEvrovanDatagridOptions(Me.grdOrders)
        ' If the database does not exist yet it stays uninitialised here and must be built through
        ' InitSQL.
        If objDB.isDBCreated(objDB.DBPATH_ORDER) Then
            objDB.init(SQLITEDB.ORDER, False)
        End If
    End Sub
    ''' <summary>
    ''' Resets the view with no order selected, reloads the order heads and then closes the wait
    ''' dialog.
    ''' </summary>
    Private Sub LoadAllorders(Optional ByVal nurAO As Boolean = False, Optional ByVal MengeBrenzen As Boolean = False)
        Dim objXML As New clsXML
        Call objViews.setAnsichtOrderForm(Me, Nothing)
        Call loadOrders()
        Call ObjectHandler.WaitHandler.close()
    End Sub
    ''' <summary>
    ''' Rebuilds the database from the order files only when it is missing; DoEvents lets the notice
    ''' paint before the long synchronous rebuild starts.
    ''' </summary>
    Public Overloads Sub InitSQL()
        If Not objDB.isDBCreated(objDB.DBPATH_ORDER) Then
            Call objutil.showPushInfo("Die GALRIVIK Datenbank muss neu geordnet werden. Dieser Vorgang kann einige Minuten in anspruch nehmen.", 60)
            Application.DoEvents()
            initListOrder(True)
        End If
    End Sub
    Public Overloads Sub closeDB()
        objDB.closeConnection(objDB.CONNECTION_ORDER)
    End Sub
    Private Sub loadOrders()
        Dim statusfilter As String = ""
        Dim FilterEndsum As Boolean = False
        Try
            ' The filter is the first two characters of the selected item, so an item starting
            ' "LT" yields "LT". With no selection or any error the filter stays an empty string.
            If cmb_StatusFilter.SelectedIndex >= 0 Then
                statusfilter = Microsoft.VisualBasic.Left(cmb_StatusFilter.SelectedItem.ToString(), 2)
            End If
        Catch ex As Exception

        End Try
        grdOrders.DataSource = Nothing
        grdOrders.Columns.Clear()
        grdOrders.DataSource = objDB.getBestellungenKopf(statusfilter)
        grdOrders.RowHeadersVisible = False
        grdOrders.AllowUserToDeleteRows = False
        grdOrders.MultiSelect = False
        ' Widths and sorting are applied only if the result produced columns. They assume that
        ' Bestelldatum and Status exist whenever Vorgang does.
        If Not IsNothing(grdOrders.Columns("Vorgang")) Then
            grdOrders.Columns("Vorgang").Width = 70
            grdOrders.Columns("Bestelldatum").Width = 130
            grdOrders.Columns("Status").Width = 50
            grdOrders.Sort(grdOrders.Columns("Status"), System.ComponentModel.ListSortDirection.Ascending)
        End If
        Application.DoEvents()
        Try

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The cell values must follow grdOrders' column order. The price is given two decimals, so
    ''' 12.5 shows as 12.50. Any exception is swallowed, and that order may then be missing or only
    ''' partly shown.
    ''' </summary>
    Private Sub insertOrderToGrid(ByVal aOrder As clsBaseOrder)
        Try
            With aOrder
                grdOrders.Rows.Add(.VorgangNr, .Status, System.Enum.GetName(.Barsortiment.GetType, .Barsortiment), Format(.GesmtPreis, "0.00"), .Bestelldatum, .Lieferscheinnummer, .Rechnungsnummer, .isUmbestellt, .BestellungGeschlossen)
                ' A grey selection marks orders still short of goods: status LT and not reordered,
                ' or a processed report file with not everything deliverable.
                If (.Status = "LT" And Not .isUmbestellt) Or (.isMeldeDateiVerarbeitet And Not .isAllesLieferbar) Then
                    grdOrders.Rows.Item(grdOrders.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.LightGray
                End If
            End With

        Catch ex As Exception

        End Try

    End Sub
    Public Sub SetFilter(ByVal status As OrderStatus)

    End Sub
    Private Sub initListOrder(Optional ByVal mitArchivierte As Boolean = False, Optional ByVal nurAO As Boolean = False, Optional ByVal MengeBegrenzen As Boolean = False)

        ' Clears any active filter before the list is rebuilt.
        blnFilterAktiv = False
        objFilterListOrders = Nothing

        Dim aList As New List(Of clsBaseOrder)
        Dim objOrder As clsBaseOrder
        If Not objDB.isDBCreated(objDB.DBPATH_ORDER) Then
            For Each objFileOrder As String In Directory.GetFiles(settingsOrder.PfadBestelldaten, "*.ord")
                ' Only names of exactly nine characters count. With ".ord" taking four, that
                ' leaves five characters, as in 12345.ord.
                If Len(Path.GetFileName(objFileOrder)) = 9 Then
                    Try
                        objOrder = New clsBaseOrder
                        objOrder = CType(objXML.SoapDeserialize(objFileOrder, objOrder.GetType), clsBaseOrder)
                        If objOrder IsNot Nothing Then
                            If objOrder.Status = "XX" Then
                                ' The target path is built from VorgangNr, not the file name, so
                                ' this assumes the file is named after its order number. A moved
                                ' file is read again by the archive loop below. If the move fails,
                                ' the error is logged and the order is skipped here.
                                File.Move(settingsOrder.PfadBestelldaten & objOrder.VorgangNr.ToString & ".ord", settingsOrder.PfadBestelldaten & "archived\" & objOrder.VorgangNr.ToString & ".ord")
                            Else
                                aList.Add(objOrder)
                            End If
                        End If
                    Catch ex As Exception
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler beim initialisieren der Bestell-Datenbank - " & ex.Message)
                    End Try
                    objOrder = Nothing
                End If
            Next

            ' Every archived order is stored with status "XX", whatever status its file holds.
            For Each objFileOrder As String In Directory.GetFiles(settingsOrder.PfadBestelldaten & "archived\", "*.ord")
                If Len(Path.GetFileName(objFileOrder)) = 9 Then
                    Try
                        objOrder = New clsBaseOrder
                        objOrder = CType(objXML.SoapDeserialize(objFileOrder, objOrder.GetType), clsBaseOrder)
                        If objOrder IsNot Nothing Then
                            objOrder.Status = "XX"
                            aList.Add(objOrder)
                        End If
                    Catch ex As Exception
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler beim initialisieren der Archiv-Bestell-Datenbank - " & ex.Message)
                    End Try
                    objOrder = Nothing
                End If
            Next
            ' Active and archived orders go to the database together in one list.
            objDB.initOrderDB(aList)
        End If
    End Sub

    Private Sub loadPositions(ByVal aOrder As clsBaseOrder)
        Dim statusfilter As String = ""
        Call clsBaseFunctions.clearDataGrid(grdPositionen)

        ' Turns the discount column on or off from the global setting on every load.
        If ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen = False Then
            grdPositionen.Columns("Rabatt").Visible = False
        Else
            grdPositionen.Columns("Rabatt").Visible = True
        End If

        Call objViews.setAnsichtOrderForm(Me, aOrder)

        ' This uses the same two-letter filter as the order list, but it is applied per position
        ' through checkEingrenzung.
        If cmb_StatusFilter.SelectedIndex >= 0 Then
            statusfilter = Microsoft.VisualBasic.Left(cmb_StatusFilter.SelectedItem.ToString(), 2)
        End If

        Dim i As Integer = 0
        For i = 0 To aOrder.Positionen.Count - 1
            ' Column two shows the 1-based position (i + 1), while the first cell keeps
            ' LfdNrIntern. Preise(0) and Rabatt(0) require at least one entry per position.
            Dim oPos As clsBaseArtikel = aOrder.Positionen.Item(i)
            If checkEingrenzung(aOrder.Positionen.Item(i), statusfilter) Then
                If Not IsNothing(oPos.Image) Then
                    ' A position whose image equals the book resource gets an empty cover cell.
                    ' Only real covers are shown, and their rows grow to 100 pixels when the cover
                    ' column is visible.
                    If oPos.Image.Equals(My.Resources.book) Then
                        grdPositionen.Rows.Add(oPos.LfdNrIntern, i + 1, oPos.MengeBestellen, oPos.MengeZugeweiesen, oPos.Vormerken, oPos.LagerBestellung, oPos.Verlagsbestellung, IIf(oPos.EAN = "", oPos.ISBN, oPos.EAN), oPos.Titel, getMWSTString(oPos.Preise(0).MWSTArt), oPos.Rabatt(0), Format(oPos.Preise(0).VKBrutto, "0.00"), oPos.Abholername, oPos.Meldenummer, oPos.Bestellkennzeichen, Nothing)
                    Else
                        grdPositionen.Rows.Add(oPos.LfdNrIntern, i + 1, oPos.MengeBestellen, oPos.MengeZugeweiesen, oPos.Vormerken, oPos.LagerBestellung, oPos.Verlagsbestellung, IIf(oPos.EAN = "", oPos.ISBN, oPos.EAN), oPos.Titel, getMWSTString(oPos.Preise(0).MWSTArt), oPos.Rabatt(0), Format(oPos.Preise(0).VKBrutto, "0.00"), oPos.Abholername, oPos.Meldenummer, oPos.Bestellkennzeichen, oPos.Image)
                        If grdPositionen.Columns("Cover").Width > 0 And grdPositionen.Columns("Cover").Visible = True Then
                            grdPositionen.Rows.Item(grdPositionen.Rows.Count - 1).Height = 100
                        End If
                    End If
                Else
                    grdPositionen.Rows.Add(oPos.LfdNrIntern, i + 1, oPos.MengeBestellen, oPos.MengeZugeweiesen, oPos.Vormerken, oPos.LagerBestellung, oPos.Verlagsbestellung, IIf(oPos.EAN = "", oPos.ISBN, oPos.EAN), oPos.Titel, getMWSTString(oPos.Preise(0).MWSTArt), oPos.Rabatt(0), Format(oPos.Preise(0).VKBrutto, "0.00"), oPos.Abholername, oPos.Meldenummer, oPos.Bestellkennzeichen, Nothing)
                End If
                ' Red marks shortfalls on orders that are not yet complete. For example, 3 ordered
                ' and 1 assigned turns red unless the position is reserved.
                If (aOrder.Status = "LT" And Not aOrder.isUmbestellt And Not oPos.Vormerken) Or (aOrder.isMeldeDateiVerarbeitet And Not aOrder.isAllesLieferbar) Then
                    If aOrder.Positionen.Item(i).MengeZugeweiesen < aOrder.Positionen.Item(i).MengeBestellen Then
                        If Not aOrder.Positionen.Item(i).Vormerken Then
                            grdPositionen.Rows.Item(grdPositionen.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
                            grdPositionen.Rows.Item(grdPositionen.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Red
                        End If
                    End If
                ElseIf aOrder.Positionen.Item(i).HervorhebenBestellbuch = True Then
                    grdPositionen.Rows.Item(grdPositionen.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Blue
                    grdPositionen.Rows.Item(grdPositionen.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Blue
                End If
            End If
            oPos = Nothing
        Next
        ' The total comes from the order itself, so filtering the rows does not change it.
        lbl_Gesamtpreis.Text = aOrder.GesmtPreis.ToString("0.00")
        Try
            ' Any failure while preselecting the first row is ignored, and lngSelectedPosition is
            ' not set in that case.
            grdPositionen.SelectRow(0)
            lngSelectedPosition = 0
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' "VO"/"VM" keep only reserved positions and "LO"/"LM" keep only stock orders. Any other code,
    ''' including an empty string, keeps every position.
    ''' </summary>
    Private Function checkEingrenzung(ByRef position As clsBaseArtikel, ByVal zielStatus As String) As Boolean
        Select Case zielStatus
            Case "VO", "VM"
                If position.Vormerken Then
                    Return True
                Else
                    Return False
                End If
            Case "LO", "LM"
                If position.LagerBestellung Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                Return True
        End Select

    End Function

    ''' <summary>
    ''' Any value outside the four known rates also shows "-".
    ''' </summary>
    Private Function getMWSTString(ByVal mwstArt As TypMWSTArt) As String
        Select Case mwstArt
            Case TypMWSTArt.Halb
                Return "7%"
            Case TypMWSTArt.NichtDefiniert
                Return "-"
            Case TypMWSTArt.Ohne
                Return "0%"
            Case TypMWSTArt.Voll
                Return "19%"
            Case Else
                Return "-"
        End Select

    End Function
    ''' <summary>
    ''' Stores the flag before showing, because Load runs inside the first Show.
    ''' </summary>
    Overloads Sub Show(Optional MengeBegrenzen As Boolean = False)
        initialMengeBrenzen = MengeBegrenzen
        MyBase.Show()
    End Sub

    Private Sub GALRIVIK_Order_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' If the path check fails, the wait dialog is closed here, since LoadAllorders, which
        ' would close it otherwise, is not reached.
        If checkBestellpfad() Then
            Call LoadAllorders(False, initialMengeBrenzen)
            ' The KOE connect button appears only when online access is enabled.
            If ObjectHandler.Grunddaten.KOEZugang.propOnlineBenutzen Then
                cmd_KOECONNECT.Visible = True
            Else
                cmd_KOECONNECT.Visible = False
            End If
        Else
            ObjectHandler.WaitHandler.close()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Both path kinds get the same existence check. A path starting with "\\" gets the
    ''' host-unreachable message and any other path gets the support message. An exception returns
    ''' False without a message.
    ''' </summary>
    Private Function checkBestellpfad() As Boolean
        Try
            If Mid(settingsOrder.PfadBestelldaten, 1, 2) = "\\" Then ' testen ob auf anderen Rechner L-Laufwerk geöffnet ist
                If Not System.IO.Directory.Exists(settingsOrder.PfadBestelldaten) Then
                    objutil.showMessageOK("Es kann keine Verbindung zum Hauptrechner aufgebaut werden. Bitte prüfen Sie ob der Hauptrechner eingeschaltet ist.", "Verbindungsfehler")
                    Return False
                Else
                    Return True
                End If
            Else ' lokale Festplatte
                If Not System.IO.Directory.Exists(settingsOrder.PfadBestelldaten) Then
                    objutil.showMessageOK("Es kann keine Verbindung zum Bestellbuch aufgebaut werden. Bitte kontakieren Sie den dorderel Support.", "Verbindungsfehler")
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
