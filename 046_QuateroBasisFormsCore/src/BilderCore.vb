' Holds two image lists that the designer fills from this component's resource stream, and hands
' them to menus and buttons by key or index. After each stream loads, InitializeComponent gives
' keys to positions, so a key only resolves when the stream holds an image at that index. The menu
' list treats white as transparent, while the button list sets its transparent colour to
' Transparent. Callers either look up single images through the Get functions or take a whole list
' through the read-only properties.
Imports System.ComponentModel

Public Class BilderCore
    Inherits System.ComponentModel.Component

#Region " Windows.Forms.Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so the image lists exist before
        ' the component joins the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Both image lists were created with components as their container, so disposing it
            ' also disposes them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes base disposal run even when disposing the owned container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows.Forms Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows.Forms Component Designer
    'It can be modified using the Windows.Forms Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BilderCore))
        Me.ImageListMenue = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListButton = New System.Windows.Forms.ImageList(Me.components)
        '
        'ImageListMenue
        '
        Me.ImageListMenue.ImageStream = CType(resources.GetObject("ImageListMenue.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMenue.TransparentColor = System.Drawing.Color.White
        Me.ImageListMenue.Images.SetKeyName(0, "Neu")
        Me.ImageListMenue.Images.SetKeyName(1, "Kalender")
        Me.ImageListMenue.Images.SetKeyName(2, "ListenDrucken")
        Me.ImageListMenue.Images.SetKeyName(3, "Einstellungen")
        Me.ImageListMenue.Images.SetKeyName(4, "Auswahl")
        Me.ImageListMenue.Images.SetKeyName(5, "Drucken")
        Me.ImageListMenue.Images.SetKeyName(6, "Kopieren")
        Me.ImageListMenue.Images.SetKeyName(7, "Speichern")
        Me.ImageListMenue.Images.SetKeyName(8, "Suchen")
        Me.ImageListMenue.Images.SetKeyName(9, "Vorschau")
        Me.ImageListMenue.Images.SetKeyName(10, "Bearbeiten")
        Me.ImageListMenue.Images.SetKeyName(11, "Loeschen")
        Me.ImageListMenue.Images.SetKeyName(12, "Konfiguration")
        Me.ImageListMenue.Images.SetKeyName(13, "ListeNummer")
        Me.ImageListMenue.Images.SetKeyName(14, "Bericht")
        Me.ImageListMenue.Images.SetKeyName(15, "Berichte")
        Me.ImageListMenue.Images.SetKeyName(16, "BerichtBearbeiten")
        Me.ImageListMenue.Images.SetKeyName(17, "Terminplaner")
        Me.ImageListMenue.Images.SetKeyName(18, "Werkzeug")
        Me.ImageListMenue.Images.SetKeyName(19, "Arbeiter")
        Me.ImageListMenue.Images.SetKeyName(20, "Benutzer")
        Me.ImageListMenue.Images.SetKeyName(21, "Gruppe")
        Me.ImageListMenue.Images.SetKeyName(22, "Malen")
        Me.ImageListMenue.Images.SetKeyName(23, "TerminNeu")
        Me.ImageListMenue.Images.SetKeyName(24, "Fahrzeug")
        Me.ImageListMenue.Images.SetKeyName(25, "Word")
        Me.ImageListMenue.Images.SetKeyName(26, "Excel")
        Me.ImageListMenue.Images.SetKeyName(27, "Outlook")
        Me.ImageListMenue.Images.SetKeyName(28, "Haeckchen")
        Me.ImageListMenue.Images.SetKeyName(29, "HaeckchenOff")
        Me.ImageListMenue.Images.SetKeyName(30, "NeuNeu")
        Me.ImageListMenue.Images.SetKeyName(31, "FlaggeRot")
        Me.ImageListMenue.Images.SetKeyName(32, "FlaggeGreen")
        Me.ImageListMenue.Images.SetKeyName(33, "Klemmbrett")
        Me.ImageListMenue.Images.SetKeyName(34, "Artikel")
        Me.ImageListMenue.Images.SetKeyName(35, "Debitor")
        Me.ImageListMenue.Images.SetKeyName(36, "Kreditor")
        Me.ImageListMenue.Images.SetKeyName(37, "Legende")
        Me.ImageListMenue.Images.SetKeyName(38, "DTAUS")
        Me.ImageListMenue.Images.SetKeyName(39, "GeldPfeil")
        Me.ImageListMenue.Images.SetKeyName(40, "PfeilBogen")
        Me.ImageListMenue.Images.SetKeyName(41, "DropDown")
        Me.ImageListMenue.Images.SetKeyName(42, "Dokumente")
        Me.ImageListMenue.Images.SetKeyName(43, "Buecher")
        Me.ImageListMenue.Images.SetKeyName(44, "ZahlenFrage")
        Me.ImageListMenue.Images.SetKeyName(45, "TabellenGrid")
        Me.ImageListMenue.Images.SetKeyName(46, "Brief")
        Me.ImageListMenue.Images.SetKeyName(47, "Kontoueberwachung")
        Me.ImageListMenue.Images.SetKeyName(48, "KnopfRot")
        Me.ImageListMenue.Images.SetKeyName(49, "KnopfGruen")
        Me.ImageListMenue.Images.SetKeyName(50, "KnopfGelb")
        Me.ImageListMenue.Images.SetKeyName(51, "BuchPink")
        Me.ImageListMenue.Images.SetKeyName(52, "Glocke")
        Me.ImageListMenue.Images.SetKeyName(53, "BuchenRueck")
        Me.ImageListMenue.Images.SetKeyName(54, "BuchenAuf")
        Me.ImageListMenue.Images.SetKeyName(55, "Geldstapel")
        Me.ImageListMenue.Images.SetKeyName(56, "Stempel")
        Me.ImageListMenue.Images.SetKeyName(57, "StempelRueck")
        Me.ImageListMenue.Images.SetKeyName(58, "EvrovanIcon")
        Me.ImageListMenue.Images.SetKeyName(59, "LibrasIcon")
        Me.ImageListMenue.Images.SetKeyName(60, "BuchOffen")
        Me.ImageListMenue.Images.SetKeyName(61, "OrdnerGruenOffen")
        Me.ImageListMenue.Images.SetKeyName(62, "DokumentOK")
        Me.ImageListMenue.Images.SetKeyName(63, "HausPfeil")
        Me.ImageListMenue.Images.SetKeyName(64, "HausPfeilRueck")
        Me.ImageListMenue.Images.SetKeyName(65, "Balken")
        Me.ImageListMenue.Images.SetKeyName(66, "Haus")
        Me.ImageListMenue.Images.SetKeyName(67, "Ueberweisung")
        Me.ImageListMenue.Images.SetKeyName(68, "EloScannen")
        Me.ImageListMenue.Images.SetKeyName(69, "EloSuchen")
        Me.ImageListMenue.Images.SetKeyName(70, "Euro")
        Me.ImageListMenue.Images.SetKeyName(71, "Kreditkarte")
        Me.ImageListMenue.Images.SetKeyName(72, "Notizen")
        Me.ImageListMenue.Images.SetKeyName(73, "Bank")
        Me.ImageListMenue.Images.SetKeyName(74, "Kasse")
        Me.ImageListMenue.Images.SetKeyName(75, "TextBox")
        Me.ImageListMenue.Images.SetKeyName(76, "Abschluss")
        Me.ImageListMenue.Images.SetKeyName(77, "Datanorm")
        Me.ImageListMenue.Images.SetKeyName(78, "Plus")
        Me.ImageListMenue.Images.SetKeyName(79, "Minus")
        Me.ImageListMenue.Images.SetKeyName(80, "Adressgruppen")
        Me.ImageListMenue.Images.SetKeyName(81, "Anreden")
        Me.ImageListMenue.Images.SetKeyName(82, "Bonitätsgruppen")
        Me.ImageListMenue.Images.SetKeyName(83, "Briefanreden")
        Me.ImageListMenue.Images.SetKeyName(84, "Serienbriefe")
        Me.ImageListMenue.Images.SetKeyName(85, "Standardwerte")
        Me.ImageListMenue.Images.SetKeyName(86, "Filter")
        Me.ImageListMenue.Images.SetKeyName(87, "FilterLoeschen")
        Me.ImageListMenue.Images.SetKeyName(88, "KDChecklisten")
        Me.ImageListMenue.Images.SetKeyName(89, "KDVorgabewerte")
        Me.ImageListMenue.Images.SetKeyName(90, "KD")
        Me.ImageListMenue.Images.SetKeyName(91, "SuchenWeiter")
        Me.ImageListMenue.Images.SetKeyName(92, "SuchenZurueck")
        Me.ImageListMenue.Images.SetKeyName(93, "Einfuegen")
        Me.ImageListMenue.Images.SetKeyName(94, "Haus2D")
        Me.ImageListMenue.Images.SetKeyName(95, "Hyperlink")
        Me.ImageListMenue.Images.SetKeyName(96, "Eigenschaften")
        Me.ImageListMenue.Images.SetKeyName(97, "Notizblock")
        Me.ImageListMenue.Images.SetKeyName(98, "Stapel")
        Me.ImageListMenue.Images.SetKeyName(99, "Automation")
        Me.ImageListMenue.Images.SetKeyName(100, "Zuweisen")
        Me.ImageListMenue.Images.SetKeyName(101, "AuswahlLoeschen")
        Me.ImageListMenue.Images.SetKeyName(102, "Kostenueberw")
        Me.ImageListMenue.Images.SetKeyName(103, "PfeilNachOben")
        Me.ImageListMenue.Images.SetKeyName(104, "PfeilNachUnten")
        Me.ImageListMenue.Images.SetKeyName(105, "KIS")
        Me.ImageListMenue.Images.SetKeyName(106, "Refresh")
        Me.ImageListMenue.Images.SetKeyName(107, "E-Mail")
        Me.ImageListMenue.Images.SetKeyName(108, "PfeilRechtsNachLinksBogen")
        Me.ImageListMenue.Images.SetKeyName(109, "Telefon")
        Me.ImageListMenue.Images.SetKeyName(110, "Telefon2")
        Me.ImageListMenue.Images.SetKeyName(111, "PlusUntermenu")
        Me.ImageListMenue.Images.SetKeyName(112, "Einzelansicht")
        Me.ImageListMenue.Images.SetKeyName(113, "Listenansicht")
        Me.ImageListMenue.Images.SetKeyName(114, "Spaltenansicht")
        Me.ImageListMenue.Images.SetKeyName(115, "Mareon")
        Me.ImageListMenue.Images.SetKeyName(116, "Regie")
        Me.ImageListMenue.Images.SetKeyName(117, "PfeilLetzterDatensatz")
        Me.ImageListMenue.Images.SetKeyName(118, "PfeilErsterDatensatz")
        Me.ImageListMenue.Images.SetKeyName(119, "PfeilLinks")
        Me.ImageListMenue.Images.SetKeyName(120, "PfeilRechts")
        Me.ImageListMenue.Images.SetKeyName(121, "PDF")
        Me.ImageListMenue.Images.SetKeyName(122, "ZoomIn")
        Me.ImageListMenue.Images.SetKeyName(123, "ZoomOut")
        Me.ImageListMenue.Images.SetKeyName(124, "Exit")
        Me.ImageListMenue.Images.SetKeyName(125, "BenutzerPlusMinus")
        Me.ImageListMenue.Images.SetKeyName(126, "Schlüssel")
        Me.ImageListMenue.Images.SetKeyName(127, "OpenFolder")
        Me.ImageListMenue.Images.SetKeyName(128, "OpenFile")
        Me.ImageListMenue.Images.SetKeyName(129, "Blitz")
        Me.ImageListMenue.Images.SetKeyName(130, "Handy")
        Me.ImageListMenue.Images.SetKeyName(131, "amazon")
        Me.ImageListMenue.Images.SetKeyName(132, "ebay")
        Me.ImageListMenue.Images.SetKeyName(133, "google")
        Me.ImageListMenue.Images.SetKeyName(134, "wikipedia")
        Me.ImageListMenue.Images.SetKeyName(135, "SortAufsteigend")
        Me.ImageListMenue.Images.SetKeyName(136, "SortAbsteigend")
        Me.ImageListMenue.Images.SetKeyName(137, "GruppierteAnsicht")
        Me.ImageListMenue.Images.SetKeyName(138, "Hauptmenü")
        Me.ImageListMenue.Images.SetKeyName(139, "Datenbank")
        Me.ImageListMenue.Images.SetKeyName(140, "Ordner")
        Me.ImageListMenue.Images.SetKeyName(141, "Feld")
        Me.ImageListMenue.Images.SetKeyName(142, "TabelleRot")
        Me.ImageListMenue.Images.SetKeyName(143, "SQLSchild")
        Me.ImageListMenue.Images.SetKeyName(144, "AusrufeZeichenRot")
        Me.ImageListMenue.Images.SetKeyName(145, "Projekt")
        Me.ImageListMenue.Images.SetKeyName(146, "Projektverwaltung")
        Me.ImageListMenue.Images.SetKeyName(147, "Auftragsannahme")
        Me.ImageListMenue.Images.SetKeyName(148, "Computer")
        Me.ImageListMenue.Images.SetKeyName(149, "Servers")
        Me.ImageListMenue.Images.SetKeyName(150, "OK")
        Me.ImageListMenue.Images.SetKeyName(151, "GPS")
        Me.ImageListMenue.Images.SetKeyName(152, "Fenster")
        Me.ImageListMenue.Images.SetKeyName(153, "Personal")
        Me.ImageListMenue.Images.SetKeyName(154, "AdressenImport")
        Me.ImageListMenue.Images.SetKeyName(155, "OrdnerNachOben")
        Me.ImageListMenue.Images.SetKeyName(156, "Onlineaufträge")
        Me.ImageListMenue.Images.SetKeyName(157, "AdressText")
        Me.ImageListMenue.Images.SetKeyName(158, "Heizung")
        Me.ImageListMenue.Images.SetKeyName(159, "ELOArchivieren")
        Me.ImageListMenue.Images.SetKeyName(160, "Parkhaus")
        Me.ImageListMenue.Images.SetKeyName(161, "Leer")
        Me.ImageListMenue.Images.SetKeyName(162, "Paragraphen")
        Me.ImageListMenue.Images.SetKeyName(163, "Hilfe")
        Me.ImageListMenue.Images.SetKeyName(164, "PlusStapel")
        Me.ImageListMenue.Images.SetKeyName(165, "MaennleMitWecker")
        Me.ImageListMenue.Images.SetKeyName(166, "WordApp")
        Me.ImageListMenue.Images.SetKeyName(167, "eTel")
        Me.ImageListMenue.Images.SetKeyName(168, "GoogleKalender")
        Me.ImageListMenue.Images.SetKeyName(169, "DokumentenArchiv")
        Me.ImageListMenue.Images.SetKeyName(170, "Favorit")
        Me.ImageListMenue.Images.SetKeyName(171, "KalenderDisabled")
        Me.ImageListMenue.Images.SetKeyName(172, "AdresseSchnell")
        Me.ImageListMenue.Images.SetKeyName(173, "Thermometer")
        Me.ImageListMenue.Images.SetKeyName(174, "Pin")
        Me.ImageListMenue.Images.SetKeyName(175, "Zeiterfassung")
        Me.ImageListMenue.Images.SetKeyName(176, "ProjektNrEingrenzen")
        Me.ImageListMenue.Images.SetKeyName(177, "MonthlyView")
        Me.ImageListMenue.Images.SetKeyName(178, "KolonnenBuchen")
        Me.ImageListMenue.Images.SetKeyName(179, "Mitarbeiter-Eingrenzen")
        Me.ImageListMenue.Images.SetKeyName(180, "Uhr")
        Me.ImageListMenue.Images.SetKeyName(181, "Feiertage")
        Me.ImageListMenue.Images.SetKeyName(182, "Zahnrad")
        Me.ImageListMenue.Images.SetKeyName(183, "OrdnerStehendKlein")
        Me.ImageListMenue.Images.SetKeyName(184, "OrdnerStehendGross")
        Me.ImageListMenue.Images.SetKeyName(185, "OrdnerOffen")
        Me.ImageListMenue.Images.SetKeyName(186, "Abgleich")
        Me.ImageListMenue.Images.SetKeyName(187, "EPOST_posthorn")
        Me.ImageListMenue.Images.SetKeyName(188, "Adressen")
        Me.ImageListMenue.Images.SetKeyName(189, "AdressenBlau")
        Me.ImageListMenue.Images.SetKeyName(190, "KasseModul")
        Me.ImageListMenue.Images.SetKeyName(191, "SuchenArtikel")
        Me.ImageListMenue.Images.SetKeyName(192, "SuchenAdresse")
        Me.ImageListMenue.Images.SetKeyName(193, "Bestellwesen")
        Me.ImageListMenue.Images.SetKeyName(194, "Preisspiegel")
        Me.ImageListMenue.Images.SetKeyName(195, "EPOSTElektronischerVersand")
        Me.ImageListMenue.Images.SetKeyName(196, "RegieEntfernen")
        Me.ImageListMenue.Images.SetKeyName(197, "DailyView")
        Me.ImageListMenue.Images.SetKeyName(198, "BuchenTasche")
        Me.ImageListMenue.Images.SetKeyName(199, "EvrovanCloudImport16")
        Me.ImageListMenue.Images.SetKeyName(200, "TagesdetailsAnz")
        Me.ImageListMenue.Images.SetKeyName(201, "UeStdEintragen")
        Me.ImageListMenue.Images.SetKeyName(202, "ZeitenPruefen")
        Me.ImageListMenue.Images.SetKeyName(203, "Tools")
        Me.ImageListMenue.Images.SetKeyName(204, "EvrovanCloudAbgleich")
        Me.ImageListMenue.Images.SetKeyName(205, "Globus")
        Me.ImageListMenue.Images.SetKeyName(206, "Docbox")
        Me.ImageListMenue.Images.SetKeyName(207, "VelbefenLogo")
        Me.ImageListMenue.Images.SetKeyName(208, "EvrovanCloud")
        Me.ImageListMenue.Images.SetKeyName(209, "CmdAusfuehren")
        Me.ImageListMenue.Images.SetKeyName(210, "Merge")
        Me.ImageListMenue.Images.SetKeyName(211, "PfeileImKreis")
        '
        'ImageListButton
        '
        Me.ImageListButton.ImageStream = CType(resources.GetObject("ImageListButton.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListButton.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListButton.Images.SetKeyName(0, "Bearbeiten")
        Me.ImageListButton.Images.SetKeyName(1, "Drucken")
        Me.ImageListButton.Images.SetKeyName(2, "Vorschau")
        Me.ImageListButton.Images.SetKeyName(3, "Excel")
        Me.ImageListButton.Images.SetKeyName(4, "ListenDrucken")
        Me.ImageListButton.Images.SetKeyName(5, "OK")
        Me.ImageListButton.Images.SetKeyName(6, "Speichern")
        Me.ImageListButton.Images.SetKeyName(7, "Einstellungen")
        Me.ImageListButton.Images.SetKeyName(8, "Datentransfer")
        Me.ImageListButton.Images.SetKeyName(9, "Minus")
        Me.ImageListButton.Images.SetKeyName(10, "Plus")
        Me.ImageListButton.Images.SetKeyName(11, "Outlook")
        Me.ImageListButton.Images.SetKeyName(12, "Adressen")
        Me.ImageListButton.Images.SetKeyName(13, "Terminplaner")
        Me.ImageListButton.Images.SetKeyName(14, "Artikel")
        Me.ImageListButton.Images.SetKeyName(15, "Bestellwesen")
        Me.ImageListButton.Images.SetKeyName(16, "Datanorm")
        Me.ImageListButton.Images.SetKeyName(17, "Debitoren")
        Me.ImageListButton.Images.SetKeyName(18, "ELO")
        Me.ImageListButton.Images.SetKeyName(19, "Kasse")
        Me.ImageListButton.Images.SetKeyName(20, "Kostenüberw")
        Me.ImageListButton.Images.SetKeyName(21, "Kontoüberwachung")
        Me.ImageListButton.Images.SetKeyName(22, "Kreditoren")
        Me.ImageListButton.Images.SetKeyName(23, "Kundendienst")
        Me.ImageListButton.Images.SetKeyName(24, "Lager")
        Me.ImageListButton.Images.SetKeyName(25, "Makros")
        Me.ImageListButton.Images.SetKeyName(26, "Mareon")
        Me.ImageListButton.Images.SetKeyName(27, "Online")
        Me.ImageListButton.Images.SetKeyName(28, "PIZ")
        Me.ImageListButton.Images.SetKeyName(29, "Preisspiegel")
        Me.ImageListButton.Images.SetKeyName(30, "Projektauftrag")
        Me.ImageListButton.Images.SetKeyName(31, "Projektverwaltung")
        Me.ImageListButton.Images.SetKeyName(32, "Regie")
        Me.ImageListButton.Images.SetKeyName(33, "Zeiterfassung")
        Me.ImageListButton.Images.SetKeyName(34, "GPS")
        Me.ImageListButton.Images.SetKeyName(35, "Personal")
        Me.ImageListButton.Images.SetKeyName(36, "Word")
        Me.ImageListButton.Images.SetKeyName(37, "Onlineaufträge")
        Me.ImageListButton.Images.SetKeyName(38, "Hilfe")
        Me.ImageListButton.Images.SetKeyName(39, "Refresh")
        Me.ImageListButton.Images.SetKeyName(40, "Abgleich")
        Me.ImageListButton.Images.SetKeyName(41, "BuchenTasche")
        Me.ImageListButton.Images.SetKeyName(42, "EvrovanCloudImport32.png")
        Me.ImageListButton.Images.SetKeyName(43, "EvrovanCloudImport16.png")
        Me.ImageListButton.Images.SetKeyName(44, "Dokumente")
        Me.ImageListButton.Images.SetKeyName(45, "DoubleLeftArrow")
        Me.ImageListButton.Images.SetKeyName(46, "DoubleRightArrow")
        Me.ImageListButton.Images.SetKeyName(47, "LeftArrow")
        Me.ImageListButton.Images.SetKeyName(48, "RightArrow")
        Me.ImageListButton.Images.SetKeyName(49, "Brief")
        Me.ImageListButton.Images.SetKeyName(50, "Schloss")
        Me.ImageListButton.Images.SetKeyName(51, "AuftragsannahmeMännchen")
        Me.ImageListButton.Images.SetKeyName(52, "Logeintrag")
        Me.ImageListButton.Images.SetKeyName(53, "SortAbsteigend")

    End Sub

#End Region

#Region "ImageList"
    Private WithEvents ImageListMenue As System.Windows.Forms.ImageList
    Private WithEvents ImageListButton As System.Windows.Forms.ImageList

    ''' <summary>
    ''' The key indexer returns Nothing for an unknown key instead of throwing.
    ''' </summary>
    Public Function GetMenueImage(ByVal key As String) As System.Drawing.Image
        Return ImageListMenue.Images(key)
    End Function
    ''' <summary>
    ''' Any index outside 0 to Count-1 throws ArgumentOutOfRangeException, for example 212 on this
    ''' 212-image list.
    ''' </summary>
    Public Function GetMenueImage(ByVal index As Integer) As System.Drawing.Image
        Return ImageListMenue.Images(index)
    End Function
    ''' <summary>
    ''' The button list offers lookup by key only.
    ''' </summary>
    Public Function GetButtonImage(ByVal key As String) As System.Drawing.Image
        Return ImageListButton.Images(key)
    End Function

    ''' <summary>
    ''' Returns the live list, so a caller's changes show up in every later lookup.
    ''' </summary>
    Public ReadOnly Property ImageListMenueImage() As System.Windows.Forms.ImageList
        Get
            Return ImageListMenue
        End Get
    End Property
    Public ReadOnly Property ImageListButtonImage() As System.Windows.Forms.ImageList
        Get
            Return ImageListButton
        End Get
    End Property

#End Region
End Class
