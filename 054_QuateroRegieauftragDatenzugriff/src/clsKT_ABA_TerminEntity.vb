' Wraps one appointment row of a work order for WPF data binding, raising PropertyChanged whenever
' a value is set. Each stored property reads and writes the typed row, unless no row is attached
' or TempMode is on; then private fields hold the values. CopyToTemp fills those fields from
' another instance, and CopyFromTemp writes them back through the property setters. The Eingabe…
' and Zeitspanne properties convert between Date values, time descriptions and the stored strings,
' with 12/31/1899 treated as "no date". Several members go through ParentCollection.Regieauftrag,
' so the parent must be set before they are used.
Option Compare Text

Imports System.ComponentModel
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen

<Serializable()> _
Public Class clsKT_ABA_TerminEntity
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' The attached row, or Nothing for a detached entity. Setting it through Row raises a notice
    ''' only for "Row", so bindings on the field properties keep their old values until they
    ''' re-read.
    ''' </summary>
    Private objRow As tblKT_ABA_Termin.KT_ABA_TerminRow
    Public Property Row As tblKT_ABA_Termin.KT_ABA_TerminRow
        Set(value As tblKT_ABA_Termin.KT_ABA_TerminRow)
            objRow = value
            Call PropertyChanged("Row")
        End Set
        Get
            Return objRow
        End Get
    End Property

    ''' <summary>
    ''' Set by the constructor. IsAktuellerTermin, AuswahlTerminBemerkung and
    ''' AnWebserviceUebertragenMoeglich dereference ParentCollection.Regieauftrag without a null
    ''' check.
    ''' </summary>
    Public Property ParentCollection As clsKT_ABA_TerminCollection

    ''' <summary>
    ''' Only stored and announced here. No member of this class reads PositionenModel or
    ''' DruckenModel.
    ''' </summary>
    Private objPositionenModel As Object
    Public Property PositionenModel As Object
        Set(value As Object)
            objPositionenModel = value
            Call PropertyChanged("PositionenModel")
        End Set
        Get
            Return objPositionenModel
        End Get
    End Property

    Private objDruckenModel As Object
    Public Property DruckenModel As Object
        Set(value As Object)
            objDruckenModel = value
            Call PropertyChanged("DruckenModel")
        End Set
        Get
            Return objDruckenModel
        End Get
    End Property

    ''' <summary>
    ''' When True, every row-backed property uses its private field even if a row is attached. This
    ''' lets edits be staged without touching the row.
    ''' </summary>
    Public Property TempMode As Boolean


    ''' <summary>
    ''' Reads Src's private fields and writes them through this instance's setters, so this
    ''' instance's own TempMode and row decide where each value lands. Order matters: Erteilt_Am is
    ''' set before Erteilt_Wie, so a row-bound target's Erteilt_Am is already non-null and is not
    ''' stamped with Date.Now. The Zeitspanne setter runs after Zeit, so for a non-empty description
    ''' it rewrites Zeit from the converter.
    ''' </summary>
    Public Sub CopyFromTemp(Src As clsKT_ABA_TerminEntity)
        Nummer = Src.strNummer
        LfdNr = Src.strLfdNr
        Monteur = Src.strMonteur
        Termin = Src.strTermin
        Zeit = Src.strZeit
        ArbeitsauftragBemerkung = Src.strArbeitsauftragBemerkung
        Erteilt_Am = Src.datErteilt_Am
        Erteilt_Durch = Src.strErteilt_Durch
        Erteilt_Wie = Src.strErteilt_Wie
        VorherAnrufen = Src.blnVorherAnrufen
        Zeitspanne = Src.strZeitspanne
        AngestelltenNr = Src.intAngestelltenNr
        Termin_Dauer = Src.dblTermin_Dauer
        Termin_Art = Src.intTermin_Art
        AuftragGUID = Src.strAuftragGUID
        DurchgeführteArbeiten = Src.strDurchgeführteArbeiten
    End Sub
    ''' <summary>
    ''' Reads Src's public properties, so the values come from Src's row or fields according to
    ''' Src's mode. Writes straight into this instance's fields, with no notices and no setter side
    ''' effects. A null Erteilt_Am in Src's row arrives here as 12/31/1899.
    ''' </summary>
    Public Sub CopyToTemp(Src As clsKT_ABA_TerminEntity)
        strNummer = Src.Nummer
        strLfdNr = Src.LfdNr
        strMonteur = Src.Monteur
        strTermin = Src.Termin
        strZeit = Src.Zeit
        strArbeitsauftragBemerkung = Src.ArbeitsauftragBemerkung
        datErteilt_Am = Src.Erteilt_Am
        strErteilt_Durch = Src.Erteilt_Durch
        strErteilt_Wie = Src.Erteilt_Wie
        blnVorherAnrufen = Src.VorherAnrufen
        strZeitspanne = Src.Zeitspanne
        intAngestelltenNr = Src.AngestelltenNr
        dblTermin_Dauer = Src.Termin_Dauer
        intTermin_Art = Src.Termin_Art
        strAuftragGUID = Src.AuftragGUID
        strDurchgeführteArbeiten = Src.DurchgeführteArbeiten
    End Sub


    ''' <summary>
    ''' The event is private but implements the interface event, so listeners subscribe through
    ''' INotifyPropertyChanged. The public PropertyChanged method lets other code, such as the loop
    ''' in IsAktuellerTermin, raise notices for this instance.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    Const cIsAktuellerTermin As String = "IsAktuellerTermin"

    ''' <summary>
    ''' Getter: True when this LfdNr matches the order's LfdNr_Termin; under Option Compare Text the
    ''' match ignores case. Setting True stores this LfdNr as the order's current appointment and
    ''' notifies every appointment of the order, so the one that was current before refreshes too.
    ''' Setting False changes no stored value; it only raises notices.
    ''' </summary>
    Public Property IsAktuellerTermin As Boolean
        Set(value As Boolean)
            If value = True Then
                ParentCollection.Regieauftrag.RegieDaten.LfdNr_Termin = LfdNr

                For Each T In ParentCollection.Regieauftrag.Termine()
                    T.PropertyChanged(cIsAktuellerTermin)
                Next
            End If
            PropertyChanged(cIsAktuellerTermin)
            ' Runs for either value and tells the order through its SonstKeyChanged routine, with
            ' StatusNichtFestgelegt and two empty strings.
            ParentCollection.Regieauftrag.RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusNichtFestgelegt, "", "")
        End Set
        Get
            Return LfdNr = ParentCollection.Regieauftrag.RegieDaten.LfdNr_Termin
        End Get
    End Property

    ''' <summary>
    ''' Storage pattern for all row-backed properties below: use the field when there is no row or
    ''' TempMode is on, otherwise the row column. Every setter then raises its own name.
    ''' </summary>
    Private strNummer As String
    Public Property Nummer As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strNummer = value
            Else
                objRow.Nummer = value
            End If
            Call PropertyChanged("Nummer")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strNummer
            Else
                Return objRow.Nummer
            End If
        End Get
    End Property
    Private strLfdNr As String
    Public Property LfdNr As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strLfdNr = value
            Else
                objRow.LfdNr = value
            End If
            Call PropertyChanged("LfdNr")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strLfdNr
            Else
                Return objRow.LfdNr
            End If
        End Get
    End Property

    Private strMonteur As String
    Public Property Monteur As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strMonteur = value
            Else
                objRow.Monteur = value
            End If
            Call PropertyChanged("Monteur")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strMonteur
            Else
                Return objRow.Monteur
            End If
        End Get
    End Property

    ''' <summary>
    ''' Setting Nothing resets Termin to 12/31/1899 and Zeit to "00:00". Setting a value keeps only
    ''' its date part and leaves Zeit unchanged. The getter joins Termin, a space and Zeit and
    ''' parses the result; if parsing fails it returns Date.Now, so it never returns Nothing.
    ''' </summary>
    Public Property EingabeTerminDatum As Date?

        Set(value As Date?)
            If value Is Nothing Then
                Termin = #12/31/1899#
                Zeit = "00:00"
            Else
                Termin = value.Value.Date
            End If
            Call PropertyChanged("EingabeTerminDatum")
        End Set

        Get
            Try
                Return CDate(Termin & " " & Zeit)
            Catch ex As Exception
                Return Date.Now
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Stores the time as 24-hour "HH:mm", for example 2:30 PM becomes "14:30". The converter's
    ''' description goes to ZeitspanneDirekt rather than Zeitspanne, which avoids the reverse
    ''' conversion that would rewrite Zeit. The EingabeTerminUhrzeit notice is raised only for a
    ''' non-null value.
    ''' </summary>
    Public Property EingabeTerminUhrzeit As Date?

        Set(value As Date?)
            If value Is Nothing Then
                Zeit = "00:00"
            Else
                Zeit = Format(value.Value, "HH:mm")

                Dim Conv As New clsUhrzeitToUmschreibungConverter
                ZeitspanneDirekt = Conv.Convert(value, GetType(String), Nothing, Nothing)
                Conv = Nothing
                Call PropertyChanged("EingabeTerminUhrzeit")
            End If

        End Set

        Get
            Try
                Return CDate(Zeit)
            Catch ex As Exception
                Return Date.Now
            End Try

        End Get
    End Property


    ''' <summary>
    ''' Sets date, time and time description in one step. It raises no notice of its own; the Termin
    ''' setter raises "EingabeTermin".
    ''' </summary>
    Public Property EingabeTermin As Date?
        Set(value As Date?)
            If value Is Nothing Then
                Termin = #12/31/1899#
                Zeit = "00:00"
            Else
                Termin = value.Value.Date
                Zeit = Format(value.Value, "HH:mm")

                Dim Conv As New clsUhrzeitToUmschreibungConverter
                ZeitspanneDirekt = Conv.Convert(value, GetType(String), Nothing, Nothing)
                Conv = Nothing

            End If

        End Set
        Get
            Try
                Return CDate(Termin & " " & Zeit)
            Catch ex As Exception
                Return Date.Now
            End Try
        End Get
    End Property
    Private strTermin As String

    ''' <summary>
    ''' Stored as a String, so an assigned Date is converted with the current culture.
    ''' </summary>
    Public Property Termin As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strTermin = value
            Else
                objRow.Termin = value
            End If
            Call PropertyChanged("Termin")
            ' Bindings on the combined date-time picker re-read after every Termin change.
            Call PropertyChanged("EingabeTermin")

        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strTermin
            Else
                Return objRow.Termin
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shows Zeit as a number. A clock text such as "14:30" fails CDbl, so the getter returns 0.
    ''' The setter writes CStr of the value, formatted with the current culture.
    ''' </summary>
    Public Property EingabeZeit As Double
        Set(value As Double)
            Zeit = CStr(value)
        End Set
        Get
            Try
                Return CDbl(Zeit)
            Catch ex As Exception
                Return 0
            End Try

        End Get
    End Property
    Private strZeit As String
    Public Property Zeit As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strZeit = value
            Else
                objRow.Zeit = value
            End If
            Call PropertyChanged("Zeit")
            ' The Zeit setter does not announce EingabeTermin; that picker refreshes through the
            ' Termin setter or the Zeitspanne setter.
            Call PropertyChanged("EingabeZeit")

        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strZeit
            Else
                Return objRow.Zeit
            End If
        End Get
    End Property

    ''' <summary>
    ''' Selection index into the order's text-module table. The getter always returns -1, so the
    ''' selector shows nothing selected and choosing the same entry again still calls the setter. An
    ''' index past the last row throws from Rows(value).
    ''' </summary>
    Private objAuswahlTerminBemerkung As Integer
    Public Property AuswahlTerminBemerkung As Integer

        Set(value As Integer)
            objAuswahlTerminBemerkung = value
            If value >= 0 Then
                ' VB string comparison treats Nothing as "", so a remark that was never set takes
                ' the Else branch and the text is copied without asking.
                If ArbeitsauftragBemerkung <> "" Then
                    Dim Textbaustein = CStr(CType(ParentCollection.Regieauftrag.ListeTextbausteine.Table, DataTable).Rows(value)("Text"))
                    ' A Yes result appends the text on a new line and a No result replaces the
                    ' remark. Any other result leaves the remark unchanged.
                    Select Case EvrovanWpfMsgBox.Show("", "", "Gewählten Text an vorhandene Bemerkung anhängen?", "Textauswahl", "Anhängen", "Überschreiben", "Abbruch", Nothing, "")
                        Case MsgBoxResult.Yes
                            ArbeitsauftragBemerkung = UtilString.ConcatStrings(New String() {ArbeitsauftragBemerkung, vbNewLine, Textbaustein}, Nothing)
                        Case MsgBoxResult.No
                            ArbeitsauftragBemerkung = Textbaustein
                    End Select
                Else
                    ArbeitsauftragBemerkung = CStr(CType(ParentCollection.Regieauftrag.ListeTextbausteine.Table, DataTable).Rows(value)("Text"))
                End If
            End If
        End Set

        Get
            Return -1
        End Get
    End Property


    Private strArbeitsauftragBemerkung As String
    Public Property ArbeitsauftragBemerkung As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strArbeitsauftragBemerkung = value
            Else
                objRow.ArbeitsauftragBemerkung = value
            End If
            Call PropertyChanged("ArbeitsauftragBemerkung")
            ' Announcing AuswahlTerminBemerkung makes the selector re-read -1 and clear its
            ' selection.
            Call PropertyChanged("AuswahlTerminBemerkung")
            ' The remark is one of the conditions for AnWebserviceUebertragenMoeglich, so both
            ' transfer flags are refreshed here.
            UpdateWebServiceUebtertragenProperties()
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strArbeitsauftragBemerkung
            Else
                Return objRow.ArbeitsauftragBemerkung
            End If
        End Get
    End Property
    ''' <summary>
    ''' Maps the 12/31/1899 value to Nothing for a nullable date picker, and Nothing back to
    ''' 12/31/1899. This property raises no notice of its own; the Erteilt_Am setter raises
    ''' "EingabeErteilt_Am".
    ''' </summary>
    Public Property EingabeErteilt_Am As Date?

        Set(value As Date?)
            If value Is Nothing Then
                Erteilt_Am = #12/31/1899#
            Else
                Erteilt_Am = value.Value
            End If
        End Set

        Get
            Try
                If Erteilt_Am = #12/31/1899# Then
                    Return Nothing
                Else

                    Return Erteilt_Am
                End If

            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property
    Private datErteilt_Am As Date
    Public Property Erteilt_Am As Date
        Set(value As Date)
            If objRow Is Nothing OrElse TempMode Then
                datErteilt_Am = value
            Else
                objRow.Erteilt_Am = value
            End If
            Call PropertyChanged("Erteilt_Am")
            Call PropertyChanged("EingabeErteilt_Am")

        End Set
        Get
            ' A field that was never set holds the Date default, not 12/31/1899, so in detached or
            ' temp mode EingabeErteilt_Am shows that default instead of Nothing.
            If objRow Is Nothing OrElse TempMode Then
                Return datErteilt_Am
            Else
                ' A typed row throws when a null column is read through its property, so null is
                ' reported as 12/31/1899 instead.
                If objRow.IsErteilt_AmNull Then
                    Return #12/31/1899#
                End If
                Return objRow.Erteilt_Am
            End If
        End Get
    End Property
    Private strErteilt_Durch As String
    Public Property Erteilt_Durch As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strErteilt_Durch = value
            Else
                objRow.Erteilt_Durch = value
            End If
            Call PropertyChanged("Erteilt_Durch")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strErteilt_Durch
            Else
                Return objRow.Erteilt_Durch
            End If
        End Get
    End Property

    Private strErteilt_Wie As String
    Public Property Erteilt_Wie As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strErteilt_Wie = value
            Else
                objRow.Erteilt_Wie = value
                ' Only for a row-bound entity: the first time Erteilt_Wie is set while Erteilt_Am
                ' is null, the current time is stamped through the Erteilt_Am setter, so its
                ' notices fire.
                If objRow.IsErteilt_AmNull Then
                    Erteilt_Am = Date.Now
                End If
            End If
            Call PropertyChanged("Erteilt_Wie")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strErteilt_Wie
            Else
                Return objRow.Erteilt_Wie
            End If
        End Get
    End Property

    Private blnVorherAnrufen As Boolean
    Public Property VorherAnrufen As Boolean
        Set(value As Boolean)
            If objRow Is Nothing OrElse TempMode Then
                blnVorherAnrufen = value
            Else
                objRow.VorherAnrufen = value
            End If
            Call PropertyChanged("VorherAnrufen")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return blnVorherAnrufen
            Else
                Return objRow.VorherAnrufen
            End If
        End Get
    End Property
    Private strZeitspanne As String
    ''' <summary>
    ''' Raw store for the time description, used when Zeit is already known. It raises "Zeitspanne"
    ''' so bindings on the converting property refresh.
    ''' </summary>
    Public Property ZeitspanneDirekt As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strZeitspanne = value
            Else
                objRow.Zeitspanne = value
            End If
            Call PropertyChanged("Zeitspanne")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strZeitspanne
            Else
                Return objRow.Zeitspanne
            End If
        End Get
    End Property

    ''' <summary>
    ''' Stores the typed text first. If the text is non-empty, it converts the text back to a time,
    ''' writes it to Zeit as "HH:mm", and converts that time again. When this second conversion
    ''' yields a non-empty result, it replaces the typed text with that normalised description. If
    ''' CDate cannot read the ConvertBack result, the exception leaves the setter after the raw text
    ''' has already been stored.
    ''' </summary>
    Property Zeitspanne As String
        Set(value As String)
            ZeitspanneDirekt = value
            If value <> "" Then
                Dim ZeitDirekt As String
                Dim Conv As New clsUhrzeitToUmschreibungConverter
                Zeit = Format(CDate(Conv.ConvertBack(value, GetType(String), Nothing, Nothing)), "HH:mm")
                ZeitDirekt = Conv.Convert(Zeit, GetType(String), Nothing, Nothing)
                If ZeitDirekt <> "" Then
                    ZeitspanneDirekt = ZeitDirekt
                End If
                Call PropertyChanged("EingabeTermin")
                Conv = Nothing
            End If
        End Set
        Get
            Return ZeitspanneDirekt
        End Get
    End Property

    Private intAngestelltenNr As Integer
    Public Property AngestelltenNr As Integer
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intAngestelltenNr = value
            Else
                objRow.AngestelltenNr = value
            End If
            Call PropertyChanged("AngestelltenNr")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intAngestelltenNr
            Else
                Return objRow.AngestelltenNr
            End If
        End Get
    End Property


    Private dblTermin_Dauer As Double
    Public Property Termin_Dauer As Double
        Set(value As Double)
            If objRow Is Nothing OrElse TempMode Then
                dblTermin_Dauer = value
            Else
                objRow.Termin_Dauer = value
            End If
            Call PropertyChanged("Termin_Dauer")
            ' A positive duration is one of the conditions for AnWebserviceUebertragenMoeglich.
            Call UpdateWebServiceUebtertragenProperties()
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return dblTermin_Dauer
            Else
                Return objRow.Termin_Dauer
            End If
        End Get
    End Property

    Private intTermin_Art As Integer
    Public Property Termin_Art As Integer
        Set(value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intTermin_Art = value
            Else
                objRow.Termin_Art = value
            End If
            Call PropertyChanged("Termin_Art")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intTermin_Art
            Else
                Return objRow.Termin_Art
            End If
        End Get
    End Property

    Private strAuftragGUID As String
    Public Property AuftragGUID As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strAuftragGUID = value
            Else
                objRow.AuftragGUID = value
            End If
            Call PropertyChanged("AuftragGUID")
            Call UpdateWebServiceUebtertragenProperties()
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strAuftragGUID
            Else
                Return objRow.AuftragGUID
            End If
        End Get
    End Property

    ''' <summary>
    ''' Raising both names makes bindings re-read the two computed transfer flags, which have no
    ''' setters of their own.
    ''' </summary>
    Public Sub UpdateWebServiceUebtertragenProperties()
        Call PropertyChanged("AnWebserviceUebertragen")
        Call PropertyChanged("AnWebserviceUebertragenMoeglich")
    End Sub

    ReadOnly Property AnWebserviceUebertragen As Boolean
        Get
            ' A GUID of Nothing compares equal to "" and so counts as not transferred.
            Return AuftragGUID <> ""
        End Get
    End Property

    ReadOnly Property AnWebserviceUebertragenMoeglich As Boolean
        Get
            ' True only when the order itself has not been transferred, this appointment has a
            ' GUID, the remark is non-empty and the duration is above 0; for example, a duration
            ' of 0 gives False. A change of the order's flag reaches bindings only when
            ' UpdateWebServiceUebtertragenProperties is called.
            Return ParentCollection.Regieauftrag.AnWebserviceUebertragen = False AndAlso
                AuftragGUID <> "" AndAlso
                ArbeitsauftragBemerkung <> "" AndAlso
                Termin_Dauer > 0
        End Get

    End Property

    Private strDurchgeführteArbeiten As String
    Public Property DurchgeführteArbeiten As String
        Set(value As String)
            If objRow Is Nothing OrElse TempMode Then
                strDurchgeführteArbeiten = value
            Else
                objRow.DurchgeführteArbeiten = value
            End If
            Call PropertyChanged("DurchgeführteArbeiten")
        End Set
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strDurchgeführteArbeiten
            Else
                Return objRow.DurchgeführteArbeiten
            End If
        End Get
    End Property

    ''' <summary>
    ''' Assigns objRow directly, bypassing the Row setter, so no notice is raised during
    ''' construction. Passing Nothing for R gives a detached entity that stores its values in the
    ''' fields.
    ''' </summary>
    Sub New(AParentCol As clsKT_ABA_TerminCollection, R As tblKT_ABA_Termin.KT_ABA_TerminRow)
        ParentCollection = AParentCol
        objRow = R
    End Sub

End Class
