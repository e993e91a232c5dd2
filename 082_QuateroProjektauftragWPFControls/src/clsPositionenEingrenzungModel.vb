' Range filter model for printing or processing an order's positions, delivery notes and
' measurement sheets, built on clsBuchungEingrenzung. SetAuftrag and the constructors load an
' order, then default each From/To range to the first and last entry of its list. From and To use
' separate collection views over the same data, so each side keeps its own current item. Cached
' views are dropped when the order changes or the positions collection is rebuilt, and are then
' recreated on the next read. NotifyAllPropertiesChanged refreshes bindings without touching
' view-typed properties, because reading those creates or copies views.
Option Compare Text
Option Strict Off
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.App
Imports Quatero.Basis.Datendefinitionen
Imports Quatero.Projektauftrag.Datenzugriff
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Data
Imports Quatero.ProjektRegieauftrag.Basis

Public Class clsPositionenEingrenzungModel : Inherits clsBuchungEingrenzung
    ''' <summary>
    ''' Created on first use by the print selection command and kept afterwards, so the chosen
    ''' positions survive reopening the dialog.
    ''' </summary>
    Protected objPosDruckAuswahlModel As clsPositionenFuerDruckWaehlenModel = Nothing
    Private objCmdSelectDruckPos As UiDelegateCommand
    Public ReadOnly Property CmdSelectDruckPos As UiDelegateCommand
        Get
            If (objCmdSelectDruckPos Is Nothing) Then
                objCmdSelectDruckPos = New UiDelegateCommand(AddressOf Me.Exec_CmdSelectDruckPos)
            End If
            Return objCmdSelectDruckPos
        End Get
    End Property
    ''' <summary>
    ''' Shows the selection dialog modally over the shared model and clears the list box selection
    ''' first. After the dialog closes, it raises a notification so the count of chosen positions is
    ''' read again.
    ''' </summary>
    Private Function Exec_CmdSelectDruckPos(ByVal obj As Object) As Boolean
        Dim d As New frmPositionenFuerDruckWaehlen
        If objPosDruckAuswahlModel Is Nothing Then
            objPosDruckAuswahlModel = New clsPositionenFuerDruckWaehlenModel(Me.Projektauftrag, Me.AuftragStatus, Me.SonstKey)
        End If
        d.DataContext = objPosDruckAuswahlModel
        d.PosListBox.SelectedItems.Clear()
        d.ShowDialog()
        PropertyChanged("AnzahlPositionenGewaehlt")
        Return True
    End Function
    Public ReadOnly Property AnzahlPositionenGewaehlt As Integer
        Get
            ' Returns 0 until the selection dialog has been opened once.
            If objPosDruckAuswahlModel Is Nothing Then Return 0
            Return objPosDruckAuswahlModel.AnzahlGewählt
        End Get
    End Property

    Private intSelectedTabIndex As Integer = 0
    Public Property SelectedTabIndex() As Integer
        Get
            Return intSelectedTabIndex
        End Get
        Set(ByVal value As Integer)
            intSelectedTabIndex = value
            PropertyChanged("SelectedTabIndex")
        End Set
    End Property

    Public ReadOnly Property ListeNachtragKZ() As DataView
        Get
            ' The dataset returned by GewählteNACHTRKZ is cast to a DataTable, and its DefaultView
            ' is exposed for binding.
            Return CType(GewählteNACHTRKZ.GetDataset(), DataTable).DefaultView
        End Get
    End Property

    Private objDTLS As tblAuftrag_Lieferschein.Auftrag_LieferscheinDataTable
    Private objVonPosView As DataView
    Private objBisPosView As DataView
    ''' <summary>
    ''' Loaded from the database on first access for the current AuftragNr and cached. SetAuftrag
    ''' clears it so the next read loads the new order's delivery notes.
    ''' </summary>
    Private ReadOnly Property Lieferscheine() As DataTable
        Get
            If objDTLS Is Nothing Then
                Dim dalsAuftrag_Lieferschein As New tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter
                objDTLS = dalsAuftrag_Lieferschein.GetDataBy1(AuftragNr)
            End If
            Return objDTLS
        End Get
    End Property

    Public ReadOnly Property VonLieferscheine As DataView
        Get
            ' Each read returns a copy of the table. The From and To lists therefore get
            ' independent views whose sorting and current row do not affect each other.
            Return Lieferscheine.Copy.DefaultView
        End Get
    End Property

    Public ReadOnly Property BisLieferscheine As DataView
        Get
            Return Lieferscheine.Copy.DefaultView
        End Get
    End Property

    Public Overridable ReadOnly Property Positionen() As clsPositionCollection
        Get
            Return Projektauftrag.PositionenZuStatus(AuftragStatus, SonstKey, True)
        End Get
    End Property

    Protected objVonPositionenView As System.Windows.Data.CollectionView
    ''' <summary>
    ''' Built once over Positionen.Items with the PositionAnzeigen filter. A separate
    ''' CollectionViewSource from BisPositionen keeps the two current items independent.
    ''' </summary>
    Public ReadOnly Property VonPositionen() As System.Windows.Data.CollectionView
        Get
            If objVonPositionenView Is Nothing Then
                Dim objSource As New CollectionViewSource
                objSource.Source = Positionen.Items
                objVonPositionenView = objSource.View
                objVonPositionenView.Filter = AddressOf PositionAnzeigen
            End If
            Return objVonPositionenView
        End Get
    End Property

    Protected objBisPositionenView As CollectionView
    Public ReadOnly Property BisPositionen() As System.Windows.Data.CollectionView
        Get
            If objBisPositionenView Is Nothing Then
                Dim objSource As New CollectionViewSource
                objSource.Source = Positionen.Items
                objBisPositionenView = objSource.View
                objBisPositionenView.Filter = AddressOf PositionAnzeigen
            End If
            Return objBisPositionenView
        End Get
    End Property

    ''' <summary>
    ''' Hides positions whose Zeilentyp is 110, with a null Zeilentyp treated through UtilInt.NZ. An
    ''' item that cannot be cast stays visible.
    ''' </summary>
    Private Function PositionAnzeigen(ByVal i As Object) As Boolean
        Try
            If UtilInt.NZ(CType(i, clsBaseAuftragPosition).Zeilentyp) <> 110 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Sets the From position to the first filtered position and the To position to the last. It
    ''' then reads the number of copies once, while intAnzahlExemplare is still -1.
    ''' </summary>
    Public Sub ReloadEingrenzungen()
        Dim strVonPos As String = VonLfdNummer
        If Positionen.Count > 0 Then
            Try
                VonPositionen.MoveCurrentToFirst()
                BisPositionen.MoveCurrentToLast()
                MyBase.VonPosition = VonPositionen.CurrentItem
                MyBase.BisPosition = BisPositionen.CurrentItem
            Catch ex As Exception
                If Diagnostics.Debugger.IsAttached Then Diagnostics.Debugger.Break()
            End Try
        End If
        If intAnzahlExemplare = -1 Then
            If Not Projektauftrag Is Nothing AndAlso Not Projektauftrag.AuftragDaten Is Nothing Then
                ' Looks up AnzahlKopien for the current status and the order's print form
                ' template. A missing value falls back to 1, and a stored 0 or negative count is
                ' raised to 1, so at least one copy is always printed.
                intAnzahlExemplare = UtilInt.NZ(SqlConnect.DLookUp("AnzahlKopien", "Auftrag_Formular_Neu", "FormStatus=" & AuftragStatus & " AND FormNummer=" & Projektauftrag.AuftragDaten.DruckFormVorlage), 1)
                If intAnzahlExemplare <= 0 Then intAnzahlExemplare = 1
            End If
        End If
    End Sub

    Public ReadOnly Property PositionenVorhanden As Boolean
        Get
            Return Positionen.Count > 0
        End Get
    End Property

    Private objVonAufmassBlaetter As CollectionView
    ''' <summary>
    ''' Each read builds a new view over the order's measurement sheets, so callers must not rely on
    ''' getting the same view instance twice.
    ''' </summary>
    Public ReadOnly Property VonAufmassBlaetter As CollectionView
        Get
            Dim objSource As New CollectionViewSource
            objSource.Source = Projektauftrag.AufmassBlaetter.Items
            objVonAufmassBlaetter = objSource.View
            Return objVonAufmassBlaetter
        End Get
    End Property
    Private objBisAufmassBlaetter As CollectionView
    Public ReadOnly Property BisAufmassBlaetter As CollectionView
        Get
            Dim objSource As New CollectionViewSource
            objSource.Source = Projektauftrag.AufmassBlaetter.Items
            objBisAufmassBlaetter = objSource.View
            Return objBisAufmassBlaetter
        End Get
    End Property


    Public ReadOnly Property MengeAus2Enabled() As Boolean
        Get
            ' Returns False for the listed statuses and True for all others.
            Select Case AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot,
                    evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf,
                    evrovanProjektauftrag.TypAuftragStatus.StatusBlankett
                    Return False
                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return False
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                    Return False
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein,
                     evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung,
                     evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                    Return False
                Case Else : Return True
            End Select
        End Get
    End Property

    Public Property MengeAus3Moeglich As Boolean = True

    Public Readonly Property MengeAus3Enabled() As Boolean
        Get
            Try
                ' True only when the positions are editable and the status is one of those listed.
                ' Any exception, for example when Projektauftrag is not set yet, gives False.
                If Positionen.AllowEdit Then
                    Select Case AuftragStatus
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot,
                             evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf,
                             evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung,
                             evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein,
                             evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                            Return True
                        Case Else
                            Return False
                    End Select
                End If
            Catch ex As Exception

            End Try
            Return False
        End Get
    End Property

    Private cmdTagesdatumAlsDruckdatum As UiDelegateCommand
    Public ReadOnly Property TagesdatumAlsDruckdatum() As Windows.Input.ICommand
        Get
            If cmdTagesdatumAlsDruckdatum Is Nothing Then
                cmdTagesdatumAlsDruckdatum = New UiDelegateCommand(AddressOf Me.Exec_cmdTagesdatumAlsDruckdatum)
            End If
            Return cmdTagesdatumAlsDruckdatum
        End Get
    End Property

    ''' <summary>
    ''' Sets the print date to today only while the positions can be edited; otherwise the command
    ''' does nothing.
    ''' </summary>
    Private Sub Exec_cmdTagesdatumAlsDruckdatum()
        If Positionen.AllowEdit Then
            MyBase.Druckdatum = Date.Today
        End If
    End Sub
    Public Overrides Sub SetAuftrag(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String,
                                    ByVal MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean)
        ' Reloads only when the program, order number, status or SonstKey differs from the current
        ' values. Example: same order and status but another SonstKey still reloads. Under Option
        ' Compare Text these string comparisons ignore case.
        If Not (Me.ProgID = ProgID AndAlso Me.AuftragNr = AuftragNr AndAlso Me.AuftragStatus = AuftragStatus) OrElse Me.SonstKey <> SonstKey Then
            MyBase.SetAuftrag(Con, ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, NurListeLaden)
            ' The cached delivery notes and position views belong to the previous order, so they
            ' are discarded before anything reads them again.
            objDTLS = Nothing
            objVonPositionenView = Nothing
            objBisPositionenView = Nothing
            PropertyChanged("VonPositionen")
            PropertyChanged("BisPositionen")
            ' Preselects the first and last position only when at least two positions exist.
            If Positionen.Count > 1 Then
                VonPositionen.MoveCurrentToFirst()
                BisPositionen.MoveCurrentToLast()
                MyBase.VonPosition = VonPositionen.CurrentItem
                MyBase.BisPosition = BisPositionen.CurrentItem
            End If
            If Lieferscheine.Rows.Count > 0 Then
                Try
                    ' The first and last delivery note rows give the default range; a missing
                    ' column or a bad value is ignored and the range is left unchanged.
                    VonLieferschein = Lieferscheine.Rows(0)("LieferscheinNr")
                    BisLieferschein = Lieferscheine.Rows(Lieferscheine.Rows.Count - 1)("LieferscheinNr")
                Catch ex As Exception
                End Try
            End If
            ' Each property read creates a fresh view, so Count and GetItemAt work on new views of
            ' the current sheets.
            If VonAufmassBlaetter.Count > 0 Then
                Try
                    VonAufmaßblatt = VonAufmassBlaetter.GetItemAt(0).BlattNr
                    BisAufmaßblatt = BisAufmassBlaetter.GetItemAt(BisAufmassBlaetter.Count - 1).BlattNr
                Catch ex As Exception
                End Try
            End If
            NotifyAllPropertiesChanged()
        End If
    End Sub

    Public Sub NotifyAllPropertiesChanged()
        Dim objTest = Me.GetType
        Dim objProperties As Reflection.PropertyInfo() = objTest.GetProperties()
        For Each objInfo In objProperties
            ' View-typed properties are skipped, because notifying them would make bindings fetch
            ' a new view or table copy and lose the current selection.
            If InStr(objInfo.PropertyType.ToString, "CollectionView", CompareMethod.Text) = 0 AndAlso InStr(objInfo.PropertyType.ToString, "DataView", CompareMethod.Text) = 0 Then
                PropertyChanged(objInfo.Name)
            End If
        Next
    End Sub
    Public Sub New(ByVal AProjektauftrag As clsProjektauftrag, ByVal AktPositionen As clsPositionCollection, ByVal NurListeLaden As Boolean)
        ' Takes status and SonstKey from the given position collection and always allows several
        ' offers.
        Me.New(AProjektauftrag, AktPositionen.AuftragStatus, AktPositionen.SonstKey, True, NurListeLaden)
    End Sub



    ''' <summary>
    ''' Meant as a handler for changes to the positions source; sender.count is late-bound under
    ''' Option Strict Off. An empty source clears both range ends.
    ''' </summary>
    Public Sub ItemsSourceCollectionChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)
        If sender.count = 0 Then
            MyBase.VonPosition = Nothing
            MyBase.BisPosition = Nothing
        Else
            ' Unless renumbering is suppressed, both views are rebuilt from the current items and
            ' the range is reset to the first and last position.
            If Not Positionen.NoRenumber Then
                objVonPositionenView = Nothing
                objBisPositionenView = Nothing
                VonPositionen.MoveCurrentToFirst()
                BisPositionen.MoveCurrentToLast()
                MyBase.VonPosition = CType(VonPositionen.CurrentItem, clsBaseAuftragPosition)
                MyBase.BisPosition = CType(BisPositionen.CurrentItem, clsBaseAuftragPosition)
                PropertyChanged("VonPositionen")
                PropertyChanged("BisPositionen")

            End If
        End If
    End Sub

    Public Sub New(ByVal AAuftragNr As String, ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal ASonstKey As String,
                  ByVal MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean)
        ' No Projektauftrag is assigned here, so ReloadEingrenzungen relies on what the base
        ' constructor loaded.
        MyBase.New(SqlConnect.GetSqlCon, Globals.ProgID, AAuftragNr, AAuftragStatus, ASonstKey, MehrereAngeboteMöglich, NurListeLaden)
        ReloadEingrenzungen()
    End Sub

    Public Sub New(ByVal AProjektauftrag As clsProjektauftrag, ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus,
                   ByVal ASonstKey As String, ByVal MehrereAngeboteMöglich As Boolean, ByVal NurListeLaden As Boolean)
        MyBase.New(SqlConnect.GetSqlCon, Globals.ProgID, AProjektauftrag.AuftragNr, AAuftragStatus, ASonstKey, MehrereAngeboteMöglich, NurListeLaden)
        ' Projektauftrag must be set before ReloadEingrenzungen, which reads its positions and
        ' print form template.
        Me.Projektauftrag = AProjektauftrag
        MyBase.MitEingrenzungZuschlagGruppe = True
        SetEingrenzungNachAufmass()
        ReloadEingrenzungen()
    End Sub
    ''' <summary>
    ''' Turns on the measurement-sheet range only for delivery notes and partial invoices; every
    ''' other status turns it off.
    ''' </summary>
    Private Sub SetEingrenzungNachAufmass()
        Select Case AuftragStatus
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf
                MyBase.MitEingrenzungAufmass = False
            Case evrovanProjektauftrag.TypAuftragStatus.StatusBlankett
                MyBase.MitEingrenzungAufmass = False
            Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                MyBase.MitEingrenzungAufmass = False
            Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                MyBase.MitEingrenzungAufmass = True
            Case Else
                MyBase.MitEingrenzungAufmass = False
        End Select
    End Sub

    Public Sub New()
        ' Parameterless constructor with a fixed order key and the material requirement status,
        ' with both range options switched on.
        MyBase.New(SqlConnect.GetSqlCon, Globals.ProgID, "76&$&", evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, "", True, False)
        MyBase.MitEingrenzungAufmass = True
        MyBase.MitEingrenzungZuschlagGruppe = True
        ReloadEingrenzungen()
    End Sub
End Class
