''' <summary>
''' Stores the user-group passwords and flags and applies the group restrictions to the
''' Artikel_Suchen form. The constructor reads the command line once. setVisibility first switches
''' all controlled elements on, then turns off what the current
''' ObjectHandler.GlobaleVariablen.BenutzerModus forbids. Because of this, calling it again after a
''' mode change leaves no restriction from the previous mode behind. A DISABLESETTINGS argument
''' disables the Einstellungen control in every mode.
''' </summary>
Public Class clsBenutzergruppenmodus

    ''' <summary>
    ''' Set only in the constructor; read by isSettingsDisabledViaCommandline and setVisibility.
    ''' </summary>
    Private isSettingDisabledViaCommandline As Boolean = False

    Private administrator_kennwort As String
    Private eingeschraenkt_kennwort As String
    Private activationEnabled As Boolean


    Public Function isSettingsDisabledViaCommandline() As Boolean
        Return isSettingDisabledViaCommandline
    End Function

    Public Property Admin_Kennwort() As String
        Get
            ' In VB a string compared with Nothing is also equal when it is "", so this only turns
            ' Nothing into "". Callers never receive Nothing.
            If administrator_kennwort = Nothing Then administrator_kennwort = ""
            Return administrator_kennwort
        End Get
        Set(ByVal Value As String)
            administrator_kennwort = Value
        End Set
    End Property

    Public Property Eingeschraenktes_Kennwort() As String
        Get
            ' Same normalisation as Admin_Kennwort: Nothing becomes "".
            If eingeschraenkt_kennwort = Nothing Then eingeschraenkt_kennwort = ""
            Return eingeschraenkt_kennwort
        End Get
        Set(ByVal Value As String)
            eingeschraenkt_kennwort = Value
        End Set
    End Property

    Public Property Activated() As Boolean
        Get
            If activationEnabled = Nothing Then activationEnabled = False
            Return activationEnabled
        End Get
        Set(ByVal Value As Boolean)
            activationEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Default False: restricted users cannot order unless this is set.
    ''' </summary>
    Private m_AllowOrdersForRestrictedUsers As Boolean = False
    Public Property AllowOrdersForRestrictedUsers() As Boolean
        Get

            Return m_AllowOrdersForRestrictedUsers
        End Get
        Set(ByVal Value As Boolean)
            m_AllowOrdersForRestrictedUsers = Value
        End Set
    End Property


    Public Sub New()
        Try
            Dim listOfArguments() As String
            listOfArguments = System.Environment.GetCommandLineArgs()

            ' Index 0 is the program path, so it is scanned too. Matching is case-insensitive and
            ' by substring, so "/disablesettings" or "-DisableSettings=1" also set the flag.
            For iArguments As Integer = 0 To listOfArguments.Count - 1
                If UCase(listOfArguments(iArguments)).Contains("DISABLESETTINGS") Then isSettingDisabledViaCommandline = True
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub setVisibility(ByRef artikel_suchen As Artikel_Suchen)

        artikel_suchen.Einstellungen.Visible = True
        artikel_suchen.Einstellungen.Enabled = True
        artikel_suchen.btnAnsicht_Spalten.Enabled = True
        artikel_suchen.cmd_BestellmodulAnzeigen.Enabled = True

        artikel_suchen.btnAnsicht_Spalten.Visible = True
        artikel_suchen.ContainerHorizontal.Visible = True
        artikel_suchen.cmd_SupportTicket.Visible = True
        artikel_suchen.cmd_Fernwartung.Visible = True
        artikel_suchen.ContainerHorizontal.IsSplitterFixed = False
        ' Pushes the splitter near the bottom. With panel heights 300 and 200 and a 25-pixel notes
        ' button, the distance is 300+200+5-25 = 480. That leaves the lower panel at about the
        ' notes button's height.
        artikel_suchen.ContainerHorizontal.SplitterDistance = artikel_suchen.ContainerHorizontal.Panel1.Height + artikel_suchen.ContainerHorizontal.Panel2.Height + 5 - artikel_suchen.cmd_NotizEinblenden.Height
        artikel_suchen.cmd_NotizEinblenden.Visible = True
        artikel_suchen.cmd_NotizAusblenden.Visible = True
        artikel_suchen.ContainerVertikal.Visible = True
        artikel_suchen.cmd_ISBNStapel3.Visible = True
        artikel_suchen.cmd_ISBNStapel2.Visible = True
        artikel_suchen.cmd_ISBNStapel.Visible = True
        artikel_suchen.cmd_BestInfoBearbeiten.Visible = True
        artikel_suchen.cmd_BestellmodulAnzeigen.Visible = True
        artikel_suchen.cmd_HOME.Visible = True

        artikel_suchen.tsmi_Einstellungen.Visible = True
        artikel_suchen.tsmi_Erweiterungen.Visible = True

        ' Modes not listed here keep the full set enabled above.
        Select Case ObjectHandler.GlobaleVariablen.BenutzerModus   ' Einschränkungen des jeweiligen Benutzermodus
            Case Benutzergruppenmodus.Eingeschraenkt

                ' Both order buttons follow the same flag, so restricted users get both or
                ' neither.
                artikel_suchen.cmd_BestellmodulAnzeigen.Enabled = ObjectHandler.Grunddaten.Benutzergruppenmodus.AllowOrdersForRestrictedUsers
                artikel_suchen.cmd_Bestellen.Enabled = ObjectHandler.Grunddaten.Benutzergruppenmodus.AllowOrdersForRestrictedUsers
                artikel_suchen.Einstellungen.Enabled = False
                artikel_suchen.tsmi_Einstellungen.Visible = False     ' Menüpunkt Einstellungen von Statusleiste verstecken
                artikel_suchen.tsmi_Erweiterungen.Visible = False

            Case Benutzergruppenmodus.Kunde

                artikel_suchen.Einstellungen.Enabled = False
                artikel_suchen.btnAnsicht_Spalten.Enabled = False
                ' Called before the splitter is set again and fixed below, so the notes area stays
                ' collapsed and cannot be dragged open.
                artikel_suchen.NotizContainerAusblenden()       ' Notiz-Link ausblenden und unten rausziehen
                artikel_suchen.cmd_BestellmodulAnzeigen.Visible = False
                artikel_suchen.cmd_SupportTicket.Visible = False
                artikel_suchen.cmd_Fernwartung.Visible = False
                artikel_suchen.ContainerHorizontal.SplitterDistance = artikel_suchen.ContainerHorizontal.Panel1.Height + artikel_suchen.ContainerHorizontal.Panel2.Height + 5 - artikel_suchen.cmd_NotizEinblenden.Height
                artikel_suchen.cmd_NotizEinblenden.Visible = False
                artikel_suchen.cmd_NotizAusblenden.Visible = False
                artikel_suchen.ContainerVertikal.Visible = False
                artikel_suchen.cmd_ISBNStapel3.Visible = False
                artikel_suchen.cmd_ISBNStapel2.Visible = False
                artikel_suchen.cmd_ISBNStapel.Visible = False
                artikel_suchen.ContainerHorizontal.IsSplitterFixed = True
                artikel_suchen.cmd_HOME.Visible = False

        End Select

        ' Applied last, so it overrides the Einstellungen state chosen by any mode, including the
        ' full set.
        If isSettingDisabledViaCommandline Then
            artikel_suchen.Einstellungen.Enabled = (Not isSettingDisabledViaCommandline)
        End If

    End Sub
End Class
