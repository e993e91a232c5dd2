Option Compare Text

Partial Public Class BaseAnzeigeControl

#Region "Member Definitionen"

    ''' <summary>
    ''' Typ Anzeigemodus
    ''' </summary>
    Public Enum TypAnzeigeModus
        ''' <summary>
        ''' These numbers are what the settings stores hold. Changing them changes the meaning of
        ''' values already saved.
        ''' </summary>
        KeineAnzeige = 2
        Minimiert = 1
        Maximiert = 0
    End Enum

    ''' <summary>
    ''' Only stored here. It is not part of any option key in this class.
    ''' </summary>
    Private _ProgUser As Integer
    Private _AuftragStatus As Integer
#End Region

#Region "Eigenschaften"

    ''' <summary>
    ''' AppName für Registrierung
    ''' </summary>
    ''' <remarks>abstract Method muss in Klasse abgeleitet werden</remarks>
    Public Overridable Function AppNameRegistrierung() As String
        Return ""
    End Function

    ''' <summary>
    ''' user id des angemeldeten Users
    ''' </summary>
    Public Property ProgUser() As Integer
        Get
            Return _ProgUser
        End Get
        Set(ByVal Value As Integer)
            _ProgUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Positionierung des Anzeigecontrols im Auftragsstatus
    ''' </summary>
    Public Overridable Property ReihenfolgePos() As Integer
        Get
            Try
                ' A missing value gives Val("") = 0, not 1. The fallback 1 applies only when
                ' reading the setting throws.
                Return Val(GetOptionsWertLokal(GetOptionPK() & "_" & "I"))
            Catch ex As Exception
                Return 1
            End Try
        End Get
        Set(ByVal Value As Integer)
            SetOptionsWertLokal(GetOptionPK() & "_" & "I", Value)
        End Set
    End Property

    ''' <summary>
    ''' Auftragsstatus
    ''' </summary>
    Public Property AuftragStatus() As Integer
        Get
            Return _AuftragStatus
        End Get
        Set(ByVal Value As Integer)
            _AuftragStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Details sichtbar
    ''' </summary>
    Public Function DetailsSichtbar() As Boolean
        ' The toggle label's text is the only record of the expanded state.
        Return Me.PlusMinus.Text = "-"
    End Function


    ''' <summary>
    ''' Anzeige im angegebenen Auftragsstatus ?
    ''' </summary>
    Public Overridable Function AnzeigeImStatus(ByVal Status As Integer) As Boolean
        ' Both Minimiert and Maximiert count as shown. The key is the prefix plus the status
        ' number, e.g. "quatero" & 3 = "quatero3".
        Return GetAnsichtOptionenLokal(GetOptionPK() & Status) <> TypAnzeigeModus.KeineAnzeige
    End Function

    ''' <summary>
    ''' Description für Aktivierung
    ''' </summary>
    Public Overridable Function Aktivierung_Bezeichnung() As String
        Return "quatero - Projekauftrag AddIn Interface"
    End Function

    ''' <summary>
    ''' Bezeichnung des Addin bei Anzeige
    ''' </summary>
    Public Overridable Function BezeichnungAnzeige() As String
        Return Aktivierung_Bezeichnung()
    End Function

    ''' <summary>
    ''' Optionsbezeichnungen für passenden Auftragsstatus anzeigen
    ''' </summary>
    Public Overridable Function AnsichtOptionFürStatusAnzeigen(ByVal AuftragStatus As Integer, ByRef LabelAnsichtOption As String) As Boolean
        ' The label passed ByRef is left unchanged here.
        Return True ' immer anzeigen
    End Function

    ''' <summary>
    ''' Detailanzeige mit allen Daten
    ''' </summary>
    Public Function AnzeigeMitDetaildaten(ByVal AuftragStatus As Integer) As Boolean
        ' Only Maximiert means details. Minimiert shows just the header.
        Return GetAnsichtOptionenLokal(GetOptionPK() & AuftragStatus) = TypAnzeigeModus.Maximiert
    End Function

    ''' <summary>
    ''' Können Daten für die aktuelle Auftragspostion angezeigt werden ?
    ''' </summary>
    Public Overridable Function DatenVorhanden() As Boolean
        Return False
    End Function


#End Region

#Region "Methoden"

    ''' <summary>
    ''' Control ausblenden
    ''' </summary>
    ''' <remarks>Basis Control muß noch überlagert werden</remarks>
    Public Overridable Sub DetailsAusblenden()

        ' Control ausblenden
    End Sub

    ''' <summary>
    ''' Control einblenden
    ''' </summary>
    ''' <remarks>Basis Control muß noch überlagert werden</remarks>
    Public Overridable Sub DetailsEinblenden()

        ' weitere Controls einblenden
        ' Als Parameter alle verfügbaren Daten des Controls mitgeben
    End Sub

    ''' <summary>
    ''' Zähler der globalen Optionsänderungen erhöhen
    ''' </summary>
    Public Overridable Sub SetGlobaleOptionenGeändert()
        Dim IntOptionsWert As String = GetOptionsWertGlobal(GetOptionPK() & "_" & "U")
        Dim AnzahlAenderungen As Integer
        ' A missing or non-numeric counter counts as 0, so the first change stores 1.
        If IntOptionsWert = "" OrElse Not IsNumeric(IntOptionsWert) Then
            AnzahlAenderungen = 1
        Else
            AnzahlAenderungen = Val(IntOptionsWert) + 1
        End If
        ' Str puts a leading space before positive numbers (Str(3) = " 3"). IsNumeric and Val
        ' accept it, so the stored counter still reads back.
        SetOptionsWertGlobal(GetOptionPK() & "_" & "U", Str(AnzahlAenderungen))
    End Sub

    ''' <summary>
    ''' Wurde global irgendwann eine Option geändert?
    ''' </summary>
    Public Overridable Function GetGlobaleOptionenGeändert() As Integer
        Dim IntOptionsWert As String = GetOptionsWertGlobal(GetOptionPK() & "_" & "U")
        If IntOptionsWert = "" OrElse Not IsNumeric(IntOptionsWert) Then
            Return 0
        Else
            Return Val(IntOptionsWert)
        End If
    End Function

    ''' <summary>
    ''' Wurde Lokal irgendwann eine Option geändert?
    ''' </summary>
    Public Overridable Function GetLokaleOptionenGeändert() As Integer
        Dim IntOptionsWert As String = GetOptionsWertLokal(GetOptionPK() & "_" & "U")
        If IntOptionsWert = "" OrElse Not IsNumeric(IntOptionsWert) Then
            Return 0
        Else
            Return Val(IntOptionsWert)
        End If
    End Function

    ''' <summary>
    ''' Zähler der lokalen Optionsänderungen erhöhen
    ''' </summary>
    Public Overridable Sub SetLokaleOptionGeändert()
        Dim IntOptionsWert As String = GetOptionsWertLokal(GetOptionPK() & "_" & "U")
        Dim AnzahlAenderungen As Integer
        If IntOptionsWert = "" OrElse Not IsNumeric(IntOptionsWert) Then
            AnzahlAenderungen = 1
        Else
            AnzahlAenderungen = Val(IntOptionsWert) + 1
        End If
        SetOptionsWertLokal(GetOptionPK() & "_" & "U", Str(AnzahlAenderungen))
    End Sub

    ''' <summary>
    ''' Ansicht Option global ändern
    ''' </summary>
    ''' <filename>AddInInterface_BaseAnzeigeControl.vb</filename>
    Public Overridable Sub SetAnsichtOptionenGlobal(ByVal OptionKey As String, ByVal AnsichtModus As TypAnzeigeModus)
        ' The mode is saved as its number, e.g. Minimiert as "1". The change counter is raised
        ' only after the value is written.
        SetOptionsWertGlobal(OptionKey, AnsichtModus)
        SetGlobaleOptionenGeändert()
    End Sub

    ''' <summary>
    ''' Ansicht Option global holen
    ''' </summary>
    ''' <filename>AddInInterface_BaseAnzeigeControl.vb</filename>
    Public Overridable Function GetAnsichtOptionenGlobal(ByVal OptionPK As String) As TypAnzeigeModus
        Dim AnzeigeOption As String
        AnzeigeOption = GetOptionsWertGlobal(OptionPK)
        Try
            If AnzeigeOption = "" Then
                ' An unset shared value means Maximiert, which is the enum's 0.
                Return TypAnzeigeModus.Maximiert
            Else
                Return CInt(GetOptionsWertGlobal(OptionPK))
            End If
        Catch ex As Exception
            Return TypAnzeigeModus.Maximiert
        End Try
    End Function

    ''' <summary>
    ''' Ansicht Option lokal für User holen 
    ''' </summary>
    ''' <filename>AddInInterface_BaseAnzeigeControl.vb</filename>
    Public Overridable Function GetAnsichtOptionenLokal(ByVal OptionPK As String) As TypAnzeigeModus
        Dim AnzeigeOption As String
        AnzeigeOption = GetOptionsWertLokal(OptionPK)
        Try
            If AnzeigeOption = "" Then

                ' No user value yet: copy the shared value into the user store, so from now on
                ' later shared changes no longer reach this user. The copy uses
                ' SetOptionsWertLokal and so does not raise the user change counter.
                Dim Ret As TypAnzeigeModus = GetAnsichtOptionenGlobal(OptionPK)
                SetOptionsWertLokal(OptionPK, Ret)
                Return Ret

            Else
                ' A stored value that is not a number makes CInt throw, and the Catch answers
                ' Maximiert.
                Return CInt(GetOptionsWertLokal(OptionPK))
            End If
        Catch ex As Exception
            Return TypAnzeigeModus.Maximiert
        End Try
    End Function

    ''' <summary>
    ''' Ansicht Option lokal für User ändern
    ''' </summary>
    ''' <filename>AddInInterface_BaseAnzeigeControl.vb</filename>
    Public Overridable Sub SetAnsichtOptionenLokal(ByVal OptionPK As String, ByVal AnsichtModus As TypAnzeigeModus)
        SetOptionsWertLokal(OptionPK, AnsichtModus)
        SetLokaleOptionGeändert()
    End Sub

    ''' <summary>
    ''' Daten werden ermittelt und angezeigt
    ''' </summary>
    ''' <remarks>BaseControl kann noch überlagert werden</remarks>
    Public Overridable Sub LoadPositionData(ByVal AuftragNr As String,
                                            ByVal SonstKey As String,
                                            ByVal AuftragStatus As Integer,
                                            ByVal LfdZaehler As Integer)
        ' neue Daten einlesen
        ' Daten in die Controls übertragen
    End Sub

    ''' <summary>
    ''' Daten laden
    ''' </summary>
    ''' <remarks>Interner Methodenaufruf</remarks>
    Public Sub SetPosition(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer, ByVal LfdZaehler As Integer)
        ' Any exception from loading or from showing or hiding the details is discarded, so the
        ' caller gets no error.
        Try
            ' neue Daten einlesen
            ' Daten in die Controls übertragen
            LoadPositionData(AuftragNr, SonstKey, AuftragStatus, LfdZaehler)

            'Details ein- oder ausblenden
            If DetailsSichtbar() Then
                DetailsEinblenden()
            Else
                DetailsAusblenden()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Optionen als Control 
    ''' </summary>
    Public Overridable Function ErweiterteOptionenControl() As System.Windows.Forms.Control
        Return Nothing
    End Function

    ''' <summary>
    ''' Optionscode ermitteln
    ''' </summary>
    Public Overridable Function GetOptionPK() As String
        ' The prefix for every option key. All add-ins that keep this default share the same keys,
        ' so each derived class needs its own prefix.
        Return "quatero"
    End Function

    Public Overridable Function GetOptionsWertGlobal(ByVal Key As String) As String
        Return Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert(Key)
    End Function

    Public Overridable Function GetOptionsWertLokal(ByVal Key As String) As String
        Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.AppUser, Key, "")
    End Function

    Public Overridable Sub SetOptionsWertGlobal(ByVal Key As String, ByVal Wert As String)
        Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert(Key, Wert)
    End Sub

    Public Overridable Sub SetOptionsWertLokal(ByVal Key As String, ByVal Wert As String)
        Quatero.Basis.Registry.RegistryStr.SaveSetting(Quatero.Basis.Registry.RegistrySection.AppUser, Key, Wert)
    End Sub

#End Region

#Region "Eventhandlers"

    Private Sub PlusMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusMinus.Click
        ' The handler ignores sender and e, so Nothing is enough.
        InfoBezeichnung_Click(Nothing, Nothing) ' gleiches verhalten wie beim Bezeichnungslabel
    End Sub

    Private Sub InfoBezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoBezeichnung.Click

        If PlusMinus.Text = "+" Then
            ' Control maximieren
            PlusMinus.Text = "-"

            ' Nur wenn Daten vorhanden sind, anzeigen
            If DatenVorhanden() Then
                ' The base DatenVorhanden returns False, so expanding only shows details when a
                ' derived class reports data. Collapsing always hides them.
                DetailsEinblenden()
            End If
        Else
            ' Control minimieren
            PlusMinus.Text = "+"

            ' Control ausblenden
            DetailsAusblenden()
        End If
    End Sub

    Private Sub BaseAnzeigeControl_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' The title is set once the handle exists, so an overridden BezeichnungAnzeige is used. It
        ' is set again if the handle is recreated.
        InfoBezeichnung.Text = BezeichnungAnzeige()

    End Sub
#End Region
End Class
