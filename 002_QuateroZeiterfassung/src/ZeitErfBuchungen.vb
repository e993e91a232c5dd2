' Hosts the time-booking screen: a container form that plugs three sub-forms into holder panels
' (an entry panel, a bookings grid and a target/actual panel) and passes calls between them. The
' entry panel is either single-time or block-time entry. AktiveEingabe records which one is shown,
' and methods that act on entry dispatch on it. F2, F3 and F5 are forwarded to the matching
' sub-form. One shared calendar control is placed under whichever date field opened it, and
' strCurrentControl remembers that field's tag so a committed date can be written back.
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Projektauftrag
Imports Quatero.CFG
Imports Quatero.ProjektRegieauftrag.Basis
Imports DevExpress.XtraEditors.Controls



Public Class ZeitErfBuchungen
    Inherits EvrovanForm

    ''' <summary>
    ''' Identifies which entry sub-form currently sits in HolderZeitErfBuchungenEingabe.
    ''' FKeyPressed, GetMitarbeiterBuchen, SetMitarbeiterBuchen and LoadBuchungenInTxt branch on it.
    ''' </summary>
    Public Enum ZFBuchen_Eingabetyp
        Normalzeit = 0
        Blockzeit = 1

    End Enum

    '******************************************************************
    '* Deklarationen
    '******************************************************************
    Private _PersonalNr As Integer
    ''' <summary>
    ''' Built in the field initializer, before the constructor body runs. Unlike the two entry
    ''' forms, it is never replaced.
    ''' </summary>
    Private frmSollIst As New ZeitErfSollIst(Me)
    Private frmBuchungenDaten As ZeitErfBuchungenDaten
    ''' <summary>
    ''' Einzelzeit and Blockzeit each create a new instance of their entry form rather than reusing
    ''' the existing one.
    ''' </summary>
    Private frmBuchungenEingabe As ZeitErfBuchungenEingabe
    Private frmBlockzeit As ZeitErfBlockzeitEingabe
    Private frmZeitErfMain As ZeitErfMain

    ''' <summary>
    ''' Created on the first ShowInfo call and reused afterwards.
    ''' </summary>
    Private objInfo As ZeitErfInfo
    Public Property PersonalNr() As Integer
        Get
            Return _PersonalNr
        End Get
        Set(ByVal Value As Integer)
            _PersonalNr = Value


        End Set
    End Property
    ''' <summary>
    ''' Together with intAktMonth, this remembers the employee and month last passed to LoadSollist,
    ''' so the next call can tell whether the selection changed.
    ''' </summary>
    Private _intAktMitarbeiterID As Integer = 0
    Public Property intAktMitarbeiterID() As Integer
        Get
            Return _intAktMitarbeiterID
        End Get
        Set(ByVal Value As Integer)
            _intAktMitarbeiterID = Value


        End Set
    End Property

    ''' <summary>
    ''' Only the month number is stored, so two dates with the same month in different years compare
    ''' equal.
    ''' </summary>
    Private _intAktMonth As Integer = 0
    Public Property intAktMonth() As Integer
        Get
            Return _intAktMonth
        End Get
        Set(ByVal Value As Integer)
            _intAktMonth = Value


        End Set
    End Property


    ''' <summary>
    ''' Filled by SetEinstProperties from the configured default for hour calculation.
    ''' </summary>
    Private _KonfStundenberechung As ZeitErfBuchungsTypen
    Public Property KonfStundenberechung() As ZeitErfBuchungsTypen
        Get
            Return _KonfStundenberechung
        End Get
        Set(ByVal Value As ZeitErfBuchungsTypen)
            _KonfStundenberechung = Value

        End Set
    End Property


    Private _AktiveEingabe As ZFBuchen_Eingabetyp
    Public Property AktiveEingabe() As ZFBuchen_Eingabetyp
        Get
            Return _AktiveEingabe
        End Get
        Set(ByVal Value As ZFBuchen_Eingabetyp)
            _AktiveEingabe = Value

        End Set
    End Property


    Private _AusstattungBuchen As Boolean = False
    Public Property AusstattungBuchen() As Boolean
        Get
            Return _AusstattungBuchen
        End Get
        Set(ByVal Value As Boolean)
            _AusstattungBuchen = Value


        End Set
    End Property

    ''' <summary>
    ''' SetEinstProperties runs before the sub-forms are created, so KonfStundenberechung is already
    ''' set when they receive Me. The block form built here is not shown until Blockzeit, which
    ''' builds another one.
    ''' </summary>
    Public Sub New(ByVal objZeitErfMain As ZeitErfMain)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call SetEinstProperties()
        frmBuchungenDaten = New ZeitErfBuchungenDaten(Me)

        frmBuchungenEingabe = New ZeitErfBuchungenEingabe(Me)
        frmBlockzeit = New ZeitErfBlockzeitEingabe(Me)
        frmZeitErfMain = objZeitErfMain
        frmBuchungenEingabe.ZeitErfMain = frmZeitErfMain

    End Sub

    ''' <summary>
    ''' Starts in single-time mode and asks the grid to format its columns on this first load.
    ''' Exceptions are swallowed, so the form still opens if a step fails.
    ''' </summary>
    Private Sub ZeitErfBuchungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.HolderZeitErfBuchungenEingabe.SubForm = Me.frmBuchungenEingabe
            AktiveEingabe = ZFBuchen_Eingabetyp.Normalzeit
            Me.HolderDaten.SubForm = Me.frmBuchungenDaten
            Me.HolderSollIst.SubForm = Me.frmSollIst

            Call LoadBuchungen(True)


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Swaps the entry panel to a new block-time form and hands it the main form reference, the
    ''' same way Einzelzeit does for single entry.
    ''' </summary>
    Public Sub Blockzeit()
        Try
            frmBlockzeit = New ZeitErfBlockzeitEingabe(Me)
            frmBlockzeit.ZeitErfMain = frmZeitErfMain
            HolderZeitErfBuchungenEingabe.SubForm = frmBlockzeit
            AktiveEingabe = ZFBuchen_Eingabetyp.Blockzeit

        Catch ex As Exception

        End Try

    End Sub
    Public Sub Einzelzeit()
        Try
            frmBuchungenEingabe = New ZeitErfBuchungenEingabe(Me)
            frmBuchungenEingabe.ZeitErfMain = frmZeitErfMain
            HolderZeitErfBuchungenEingabe.SubForm = frmBuchungenEingabe
            AktiveEingabe = ZFBuchen_Eingabetyp.Normalzeit

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' If the employee and month match the previous call, LoadSollIst is called with four
    ''' arguments. Otherwise a fifth argument, True, is added. Example: employee 17 is loaded for a
    ''' May date; another May date for 17 takes the first branch, while employee 18 takes the
    ''' second. The remembered values are updated only after LoadSollIst returns, so a throwing call
    ''' leaves them unchanged.
    ''' </summary>
    Public Sub LoadSollist(ByVal adrNr As Integer, ByVal adrGr As Integer, ByVal Datum As Date)
        System.Windows.Forms.Cursor.Current() = Cursors.WaitCursor
        Try
            If Me.intAktMitarbeiterID = adrNr AndAlso Me.intAktMonth = Datum.Month Then
                Me.frmSollIst.LoadSollIst(adrNr, adrGr, Datum, False)
            Else
                Me.frmSollIst.LoadSollIst(adrNr, adrGr, Datum, False, True)
            End If
            Me.intAktMitarbeiterID = adrNr
            Me.intAktMonth = Datum.Month
        Catch ex As Exception

        Finally
            ' Runs in Finally, so the wait cursor is reset even when loading fails.
            System.Windows.Forms.Cursor.Current() = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' The info window is created and shown once; later calls only pass new data to it.
    ''' </summary>
    Public Sub ShowInfo(ByVal ArbNr As Integer, ByVal ArbGrp As Integer, _
                    ByVal ArbName As String, _
                    ByVal Datum As Date, ByVal ProjArt As String, _
                    ByVal ProjNr As String, ByVal ProjektInfo As Boolean, _
                    ByVal aktZeiten As Boolean, ByVal letzeMonatAbschl As Boolean)
        If Me.objInfo Is Nothing Then
            Me.objInfo = New ZeitErfInfo(Me)
            Me.objInfo.Show()
        End If
        Me.objInfo.ShowInfo(ArbNr, ArbGrp, ArbName, Datum, ProjArt, ProjNr, ProjektInfo, aktZeiten, letzeMonatAbschl)
    End Sub
    Public Sub LoadBuchungen(Optional ByVal blnFormatGrid As Boolean = False)

        Me.frmBuchungenDaten.LoadBuchungen(blnFormatGrid)

    End Sub
    ''' <summary>
    ''' Always targets the single-entry form, even while block entry is active.
    ''' </summary>
    Public Sub EingabeLeeren()
        frmBuchungenEingabe.neuAnlegen()
    End Sub
    ''' <summary>
    ''' A grid row can only be loaded into the single-entry form, so block mode is switched back
    ''' first. This creates a fresh single-entry form before the row is loaded.
    ''' </summary>
    Public Sub LoadBuchungenInTxt(ByVal row As System.Windows.Forms.DataGridViewRow)
        If AktiveEingabe = ZFBuchen_Eingabetyp.Blockzeit Then Call Einzelzeit()
        Me.frmBuchungenEingabe.LoadBuchungenInTxt(row)
    End Sub

    ''' <summary>
    ''' F2 goes to the active entry form, F5 goes to the grid, and F3 toggles between single and
    ''' block entry.
    ''' </summary>
    Private Sub FKeyPressed(ByVal key As System.Windows.Forms.Keys)
        If key = Keys.F2 Then
            If AktiveEingabe = ZFBuchen_Eingabetyp.Normalzeit Then
                Me.frmBuchungenEingabe.F2Pressed()
            Else
                Me.frmBlockzeit.F2Pressed()
            End If

        ElseIf key = Keys.F5 Then
            Me.frmBuchungenDaten.F5Pressed()
        ElseIf key = Keys.F3 Then
            If AktiveEingabe = ZFBuchen_Eingabetyp.Normalzeit Then
                Call Blockzeit()
            Else
                Call Einzelzeit()
            End If
        End If

    End Sub
    'KEY_DOWN muss für alle Controls verdrahtet werden
    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only these three keys are forwarded; all other keys are ignored here.
        If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.F2 Or e.KeyCode = Keys.F3 Then
            Call FKeyPressed(e.KeyCode)
        End If
    End Sub
    Public Sub LoadDayinBuchung(ByVal day As Date)
        ' Writes into the single-entry form regardless of AktiveEingabe.
        Me.frmBuchungenEingabe.loadDateInText(day)
    End Sub
    Public Sub gridBuchenSelectNothing()
        Me.frmBuchungenDaten.GridBuchungen.ClearSelection()
        ' Detaching the binding source empties the target/actual panel along with the grid
        ' selection.
        Me.frmSollIst.BSSollIst.DataSource = Nothing
    End Sub
    Public Sub GridBuchenSelectID(ByVal SatzID As Integer)
        For Each row As System.Windows.Forms.DataGridViewRow In Me.frmBuchungenDaten.GridBuchungen.Rows
            ' Rows whose SatzID is null map to -1 through NZ. Each match clears the selection
            ' first, so if several rows match, only the last one stays selected.
            If UtilInt.NZ(row.Cells("SatzID").Value, CInt(-1)) = SatzID Then
                Me.frmBuchungenDaten.GridBuchungen.ClearSelection()
                Me.frmBuchungenDaten.GridBuchungen.SelectRow(row.Index)
            End If
        Next
    End Sub
    Public ReadOnly Property BuchungenDatenForm() As ZeitErfBuchungenDaten
        Get
            Return Me.frmBuchungenDaten
        End Get
    End Property
    Public Sub FilterEingrSpeichern()
        Me.frmBuchungenDaten.FilterEingrSpeichern()
    End Sub
    Private Sub ZeitErfBuchungen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Leaving the form saves the grid filter, as FilterEingrSpeichern does when called
        ' directly.
        Me.frmBuchungenDaten.FilterEingrSpeichern()
    End Sub
    Public Sub AktBuchungen()
        ' Re-reads the configuration before refreshing the entry controls, so they see the current
        ' setting.
        Call SetEinstProperties()
        Me.frmBuchungenEingabe.AktControl()
    End Sub
    Private Sub SetEinstProperties()


        ' Reads the default "grpStundenberechnung" with 1 as its default. If NZ receives a null,
        ' it also falls back to 1, and the result is cast to the booking-type enum.
        Me.KonfStundenberechung = CType(UtilInt.NZ(Vorgabe.GetVorgabewert("grpStundenberechnung", 1), 1), Quatero.ProjektRegieauftrag.Basis.ZeitErfBuchungsTypen)

    End Sub
    Private Sub ZeitErfBuchungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Shuts down the grid form's background work before the form closes.
        Call frmBuchungenDaten.CloseBW()
    End Sub
    '*********************************************************************************************************************************
    ' Zeiterfassung Buchung für Mitarbeiter oder Kolonne
    '*********************************************************************************************************************************
    Public Function GetMitarbeiterBuchen() As Boolean
        If Me.AktiveEingabe = ZFBuchen_Eingabetyp.Normalzeit Then
            Return Me.frmBuchungenEingabe.BuchungMitarbeiter
        ElseIf Me.AktiveEingabe = ZFBuchen_Eingabetyp.Blockzeit Then
            Return Me.frmBlockzeit.BuchungMitarbeiter
        End If
        ' Reached only if AktiveEingabe holds neither enum value; then employee booking is
        ' assumed.
        Return True
    End Function
    Public Sub SetMitarbeiterBuchen(ByVal blnMitarbeiter As Boolean)
        ' Employee or crew mode is set on whichever entry form is active; the other form is not
        ' touched.
        If Me.AktiveEingabe = ZFBuchen_Eingabetyp.Normalzeit Then
            If blnMitarbeiter Then
                Me.frmBuchungenEingabe.Mitarbeiter()
            Else
                Me.frmBuchungenEingabe.Kolonnen()
            End If
        ElseIf Me.AktiveEingabe = ZFBuchen_Eingabetyp.Blockzeit Then
            If blnMitarbeiter Then
                Me.frmBlockzeit.Mitarbeiter()
            Else
                Me.frmBlockzeit.Kolonnen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Holds the calendar's Visible flag as a Boolean inside an Object, updated from
    ''' VisibleChanged.
    ''' </summary>
    Private _isKalenderOpen As Object
    Public Property isKalenderOpen() As Object
        Get
            Return _isKalenderOpen
        End Get
        Set(ByVal Value As Object)
            _isKalenderOpen = Value

        End Set
    End Property
    ''' <summary>
    ''' Holds the Tag of the date field that opened the calendar: "DatumEinzel", "DatumVonBlock" or
    ''' "DatumBisBlock".
    ''' </summary>
    Private Property strCurrentControl As String
    Private Sub ZeitErfKalender_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeitErfKalender.VisibleChanged
        Me.isKalenderOpen = Me.ZeitErfKalender.Visible
    End Sub
    Public Sub ShowKalender(ByVal sender As Quatero.Controls.ctlDatumEingabe)
        ' Adds the offsets of Panel2, the entry holder, the field's parent and the field itself,
        ' plus the field height so the calendar opens directly below it. Example: X offsets of
        ' 200, 10, 5 and 40 give X = 255.
        Me.ZeitErfKalender.Location = New System.Drawing.Point(Me.SplitMain.Panel2.Location.X + sender.Location.X + Me.HolderZeitErfBuchungenEingabe.Location.X + sender.Parent.Location.X, Me.SplitMain.Panel2.Location.Y + sender.Location.Y + Me.HolderZeitErfBuchungenEingabe.Location.Y + sender.Parent.Location.Y + sender.Height)
        Me.strCurrentControl = CStr(sender.Tag)
        ' The field text is converted with UtilDate.NZ, so empty text does not throw here.
        Me.ZeitErfKalender.EditValue = UtilDate.NZ(sender.Text)
        Me.ZeitErfKalender.Visible = True
        Me.ZeitErfKalender.Focus()
    End Sub
    Public Sub CloseKalender()
        Me.ZeitErfKalender.Visible = False
    End Sub
    Private Sub ZeitErfKalender_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeitErfKalender.LostFocus
        Dim btn As Button = Nothing
        ' Focus moving to the field's own calendar button keeps the calendar open, since that
        ' button toggles it. For an unknown tag btn stays Nothing and the calendar is not closed
        ' here.
        Select Case Me.strCurrentControl
            Case "DatumEinzel"
                btn = Me.frmBuchungenEingabe.EvrovanButton1
            Case "DatumVonBlock"
                btn = Me.frmBlockzeit.EvrovanButton1
            Case "DatumBisBlock"
                btn = Me.frmBlockzeit.EvrovanButton2
        End Select
        If Not btn Is Nothing Then
            If btn.Focused = False Then
                Call CloseKalender()
            End If
        End If

    End Sub
    Private Sub ZeitErfKalender_CalendarTimeProperties_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeitErfKalender.DateTimeCommit
        Dim btn As Button = Nothing

        ' Only acts in MonthInfo view, where a day is picked; commits in other calendar views are
        ' ignored.
        If Me.ZeitErfKalender.View = DateEditCalendarViewType.MonthInfo Then
            Select Case Me.strCurrentControl
                Case "DatumEinzel"
                    ' The tag decides which field and which setter receive the chosen date; block
                    ' entry has separate from and to setters.
                    Me.frmBuchungenEingabe.SetDateFromKalender(Me.ZeitErfKalender.EditValue)
                    btn = Me.frmBuchungenEingabe.EvrovanButton1
                Case "DatumVonBlock"
                    Me.frmBlockzeit.SetDateVonFromKalender(Me.ZeitErfKalender.EditValue)
                    btn = Me.frmBlockzeit.EvrovanButton1
                Case "DatumBisBlock"
                    Me.frmBlockzeit.SetDateBisFromKalender(Me.ZeitErfKalender.EditValue)
                    btn = Me.frmBlockzeit.EvrovanButton2

            End Select

            ' Closes after the date is written back, unless the field's button has focus, matching
            ' the LostFocus rule.
            If Not btn Is Nothing Then
                If btn.Focused = False Then
                    Call CloseKalender()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The Nothing check lets this be called even when the grid form is not yet assigned.
    ''' </summary>
    Public Sub MitarbeiterEingrenzen(ByVal adr As Integer)
        'Setzten des Filters auf diesen Mitarbeiter
        If Not Me.frmBuchungenDaten Is Nothing Then
            Me.frmBuchungenDaten.MitarbeiterEingrenzenSetzen(adr)
        End If
    End Sub
    ''' <summary>
    ''' Delegates to the grid form, which locates and selects the booking for the given date and
    ''' employee.
    ''' </summary>
    Public Sub ShowGebuchtenSatz(ByVal datum As Date, ByVal mitarbeiter As Integer)
        'Zeigen den Datensatz der gerade gespeichert wurde, selectiert ihn

        If Not Me.frmBuchungenDaten Is Nothing Then
            Me.frmBuchungenDaten.ShowBuchungssatz(datum, mitarbeiter)
        End If

    End Sub


End Class
