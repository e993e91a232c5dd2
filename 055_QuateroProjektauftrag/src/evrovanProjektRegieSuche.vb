' Resolves a search term to a project order ("P") or a Regie process ("R"). It does this either
' directly by an exact number lookup or by showing the search dialog, and exposes the result
' through properties. SucheStarten sets the data-access connection string and tries the exact
' lookup when the term is non-empty. Otherwise it configures frmProjektauftragSuchen, which is
' given this object, and shows it modally. It returns True only if GewählterVorgang_Art is
' non-empty afterwards. Callers read GewählterVorgang_Art and GewählterVorgang_AuftragNr after a
' True result. The multi-selection collection is not reset by SucheStarten, so callers clear it
' with InitGewählteVorgänge.
Imports System.Runtime.InteropServices
<ComClass(evrovanProjektRegieSuche.ClassId, evrovanProjektRegieSuche.InterfaceId, evrovanProjektRegieSuche.EventsId)> _
Public Class evrovanProjektRegieSuche

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "f83e85c1-b0b6-45b3-bdfa-db9117ca8f16"
    Public Const InterfaceId As String = "73e2702b-2c0c-499e-9c59-b8735926b597"
    Public Const EventsId As String = "4078669a-9d71-4571-b105-280477859f04"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.

    Private blnVorgangArtWechselErlaubt As Boolean
    Private strRegKeyFürSpeicherung As String
    Private strProgID As String

    Private strGewählteArt As String
    Private strGewählteAuftragNr As String

    ''' <summary>
    ''' Gibt an, ob Mehrfachselektierung erlaubt werden soll. Dies hat natürlich Auswirkung auf das Property   GewählteVorgänge
    ''' </summary>
    Public Property AllowMultiSelect As Boolean = False

    Public Property ProgID() As String
        Get
            Return Me.strProgID
        End Get
        Set(ByVal value As String)
            Me.strProgID = value
        End Set
    End Property

    Public Property VorgangArtWechselErlauben() As Boolean
        Get
            Return Me.blnVorgangArtWechselErlaubt
        End Get
        Set(ByVal value As Boolean)
            Me.blnVorgangArtWechselErlaubt = value
        End Set
    End Property

    ''' <summary>
    ''' Each entry is a two-element String array holding Art at index 0 and ProjektNr at index 1.
    ''' </summary>
    Private objColGewählte As New Collection


    Public Sub InitGewählteVorgänge()
        Me.objColGewählte = New Collection
    End Sub

    Public Sub AddGewählterVorgang(ByVal Art As String, _
                                   ByVal ProjektNr As String)
        ' Array mit Art und ProjektNr in die Collection geben
        Me.objColGewählte.Add(New String() {Art, ProjektNr})
    End Sub

    ''' <summary>
    ''' Returns the live collection itself, so later Add or Init calls are visible through a
    ''' reference obtained earlier.
    ''' </summary>
    Public Function GetGewählteVorgänge() As Collection
        Return Me.objColGewählte
    End Function

    Public Property GewählterVorgang_Art() As String
        Get
            Return Me.strGewählteArt
        End Get
        Set(ByVal value As String)
            Me.strGewählteArt = value
        End Set
    End Property

    Public Property GewählterVorgang_AuftragNr() As String
        Get
            Return Me.strGewählteAuftragNr
        End Get
        Set(ByVal value As String)
            Me.strGewählteAuftragNr = value
        End Set
    End Property


    Public Function SucheStarten(ByVal Suchbegriff As String, _
                                 ByVal ProjektauftragDurchsuchen As Boolean, _
                                 ByVal RegieauftragDurchsuchen As Boolean, _
                                 Optional ByVal RegKeyFürSpeicherung As String = "ProjektSuche" _
                                 ) As Boolean

        ' The data-access layer gets its connection string on every call, before the form is
        ' created and before any query runs.
        Quatero.Projektauftrag.Datenzugriff.clsVorgaben.SetDBConnectString(Basis.Datenbank.SqlConnect.GetConnectionString)

        Dim frm As New frmProjektauftragSuchen(Me)

        Dim RegBeides As New Basis.Registry.RegistryBool(Basis.Registry.RegistrySection.CurrentUser)
        Dim blnSucheBeides As Boolean

        ' Lt. Vorgabe soll geprüft werden, ob Suchbegriff ggf. eine AuftragNr ist
        Dim blnSucheAuftragNrVorrang As Boolean = Basis.Vorgaben.VorgabeBool.GetVorgabewert("AUFTR_SucheAuftragNrVorrang", True)

        If Suchbegriff <> "" Then
            Dim blnAuftragNrGefunden As Boolean = False

            ' The direct lookup runs only for a non-empty term with the preference on. The branch
            ' depends on which of the two search flags are set; with neither set, no lookup
            ' happens. Example: term "4711" with only projects searched and exactly one Auftrag
            ' row gives Art "P" and returns True without a dialog.
            If blnSucheAuftragNrVorrang AndAlso ProjektauftragDurchsuchen AndAlso Not RegieauftragDurchsuchen Then
                Dim dsGefunden As DataSet

                ' Single quotes in the term are doubled so the term stays inside the SQL string
                ' literal.
                dsGefunden = Basis.Datenbank.SqlConnect.OpenDataset("SELECT AuftragNr FROM Auftrag WHERE AuftragNr='" & Replace(Suchbegriff, "'", "''") & "'")

                If dsGefunden.Tables(0).Rows.Count = 1 Then
                    Me.GewählterVorgang_Art = "P"
                    Me.GewählterVorgang_AuftragNr = dsGefunden.Tables(0).Rows(0).Item("AuftragNr")
                    blnAuftragNrGefunden = True
                End If
            ElseIf blnSucheAuftragNrVorrang AndAlso RegieauftragDurchsuchen AndAlso Not ProjektauftragDurchsuchen Then
                Dim dsGefunden As DataSet

                dsGefunden = Basis.Datenbank.SqlConnect.OpenDataset("SELECT Nummer FROM KleinteilKopf WHERE Nummer='" & Replace(Suchbegriff, "'", "''") & "'")

                If dsGefunden.Tables(0).Rows.Count = 1 Then
                    Me.GewählterVorgang_Art = "R"
                    Me.GewählterVorgang_AuftragNr = dsGefunden.Tables(0).Rows(0).Item("Nummer")
                    blnAuftragNrGefunden = True
                End If
            ElseIf blnSucheAuftragNrVorrang AndAlso RegieauftragDurchsuchen AndAlso ProjektauftragDurchsuchen Then
                Dim dsGefunden As DataSet

                ' One batch with two SELECTs returns two tables: Tables(0) from Auftrag and
                ' Tables(1) from KleinteilKopf.
                dsGefunden = Basis.Datenbank.SqlConnect.OpenDataset("SELECT AuftragNr FROM Auftrag WHERE AuftragNr='" & Replace(Suchbegriff, "'", "''") & "';" & _
                                                                    "SELECT Nummer FROM KleinteilKopf WHERE Nummer='" & Replace(Suchbegriff, "'", "''") & "'")

                ' A hit must be unique across both tables. If the number exists in both (1 + 1 =
                ' 2), nothing is chosen and the dialog opens.
                If dsGefunden.Tables(0).Rows.Count + dsGefunden.Tables(1).Rows.Count = 1 Then
                    If dsGefunden.Tables(0).Rows.Count = 1 Then
                        Me.GewählterVorgang_Art = "P"
                        Me.GewählterVorgang_AuftragNr = dsGefunden.Tables(0).Rows(0).Item("AuftragNr")
                        blnAuftragNrGefunden = True
                    Else
                        Me.GewählterVorgang_Art = "R"
                        Me.GewählterVorgang_AuftragNr = dsGefunden.Tables(1).Rows(0).Item("Nummer")
                        blnAuftragNrGefunden = True
                    End If
                End If

            End If

            If blnAuftragNrGefunden Then
                Return True
            End If

        End If


        ' With an empty key, the stored "both" preference is not read and blnSucheBeides stays
        ' False.
        If RegKeyFürSpeicherung <> "" Then

            Me.strRegKeyFürSpeicherung = RegKeyFürSpeicherung

            ' The registry value name is the key plus "_Beides", e.g. "ProjektSuche_Beides" with
            ' the default key, and False is passed as the default.
            blnSucheBeides = RegBeides.GetSetting(RegKeyFürSpeicherung & "_Beides", False)

        End If

        ' Reset before the dialog, so a True result can only come from a selection made while the
        ' dialog is open, not from an earlier call.
        Me.GewählterVorgang_Art = ""

        frm.ProgID = ProgID

        ' In this single-line If, both statements after Else belong to the Else branch. When
        ' switching is not allowed, the form gets no key and the stored "both" preference is
        ' discarded.
        If Me.VorgangArtWechselErlauben Then frm.RegKeyFürSpeicherung = RegKeyFürSpeicherung Else frm.RegKeyFürSpeicherung = "" : blnSucheBeides = False

        frm.ResultList.MultiSelect = AllowMultiSelect

        frm.Suchbegriff.Text = Suchbegriff
        ' Each type is searched if the caller requested it or if the stored "both" preference is
        ' set.
        frm.RegievorgangSuchen = RegieauftragDurchsuchen Or blnSucheBeides
        frm.ProjektauftragSuchen = ProjektauftragDurchsuchen Or blnSucheBeides
        frm.VorgangArtWechselErlauben = VorgangArtWechselErlauben

        ' ShowDialog blocks until the form closes; the result is evaluated only afterwards.
        frm.ShowDialog()


        Return (Me.GewählterVorgang_Art <> "")

    End Function


End Class
