' Holds the application's shared state in Shared fields and hands out single instances of its
' windows, settings, lookup tables, connections and supplier session data through properties. Most
' getters create their object on first read and keep it, so all callers work with the same
' instance until a setter or one of the getNew functions replaces it. The article views and the
' order window are handled this way, and the list, column and single views are constructed with
' the main form. Reading the order window or the warehouse connection first loads the base data
' from XML. Before the list, column or single view is rebuilt, the grid layouts of the views that
' already exist are saved.
Imports LibrasFTPDLL
Imports Quatero.Basis
Imports Quatero.Basis.Entries
Imports Quatero.Controls
Imports Quatero.Artikel
Imports System.Globalization
Imports System.Threading


''' <summary>
''' Objekthandler Klasse
''' </summary>
''' <remarks></remarks>
Public Class ObjectHandler
    ''' <summary>
    ''' objUtil, objXML and objGlobalVar are built as soon as the class is first used. Every other
    ''' object field starts as Nothing and is filled by its property on first read or by a setter.
    ''' </summary>
    Private Shared objUtil As New clsUtils()
    Private Shared objXML As New clsXML
    Private Shared objGrunddaten As clsGrunddaten
    Private Shared objGlobalPath As clsGlobalPath
    Private Shared objFrmSettings As frmSettings
    Private Shared objKNVZugang As clsKNVZugang
    Private Shared objKOEZugang As clsKOEZugang
    Private Shared objBratavanZugang As clsBratavanZugang
    Private Shared objUmbreitZugang As clsUmbreitZugang
    Private Shared objVLBZugang As clsVLBZugang
    Private Shared objMainForm As Artikel_Suchen
    Private Shared objArtikel_Suche_Einzel As Artikel_Suchen_Einzel
    Private Shared objArtikel_Suche_Spalte As Artikel_Suchen_Spalten
    Private Shared objArtikel_Suche_Liste As Artikel_Suchen_Liste
    Private Shared objArtikel_Suche_SlideShow As Artikel_Suchen_SlideShow
    Private Shared objArtikel_Filter As Artikel_Filter
    ''' <summary>
    ''' Sessions and last-login times are only stored here. Nothing in this class checks expiry. VLB
    ''' and KNV start as Nothing, Umbreit and Bratavan as "", so callers must handle both.
    ''' </summary>
    Private Shared objVLBSession As String
    Private Shared datVLBLastLogin As DateTime
    Private Shared blnVLBLoginAktiv As Boolean
    Private Shared strUmbreitSession As String = ""
    Private Shared datUmbreitLastLogin As DateTime
    Private Shared strBratavanSession As String = ""
    Private Shared strBratavanKoeSession As String = ""
    Private Shared datBratavanLastLogin As DateTime
    Private Shared strKNVSession As String
    Private Shared datKNVLastLogin As DateTime
    Private Shared objBaseAPI As clsBaseBibliographieAPI
    Private Shared objSuchString As clsSuchString
    Private Shared objSearchHandler As clsSearchHandler
    Private Shared objPictureDownloader As clsArtikelBild
    Private Shared objLIbrasSQL As clsSQLConnection
    Private Shared objGALRIVIK_Order As GALRIVIK_OrderV2
    Private Shared objSplashscreen As Splashscreen
    Private Shared objKritHolder As clsKritHolder
    Private Shared objGlobalVar As New GlobalVar
    Private Shared objExtensions As extensionBase
    Private Shared objAutoImport As AutoImport
    Private Shared objCultureInfo As CultureInfo
    Private Shared objComLagerServer As clsComLagerServer
    Private Shared objWaitHandler As clsWait
    Private Shared objMeldenummer As clsMeldenummern
    Private Shared objWarengruppen As clsWarengruppen
    Private Shared objUmbreitProduktgruppen As clsUmbreitProduktgruppen
    Private Shared objSprachen As clsSprachen
    Private Shared objPushInfo As PushInfo
    Private Shared objProduktformen As clsProduktformen

    ''' <summary>
    ''' Builds a German culture with a comma as decimal separator and a dot as group separator, so
    ''' 1234.5 formatted with "N1" gives 1.234,5. It becomes the culture of the calling thread only
    ''' on the first read. Later reads just return the cached object, so other threads keep their
    ''' own culture.
    ''' </summary>
    Public Shared ReadOnly Property CultureInfo As CultureInfo
        Get
            If (objCultureInfo Is Nothing) Then
                objCultureInfo = New CultureInfo("de-DE")
                objCultureInfo.NumberFormat.NumberDecimalSeparator = ","
                objCultureInfo.NumberFormat.NumberGroupSeparator = "."
                Thread.CurrentThread.CurrentCulture = objCultureInfo
            End If

            Return objCultureInfo

        End Get
    End Property

    ''' <summary>
    ''' Reuses the import window while its window handle exists. A form without a handle, such as
    ''' one that was closed and disposed or one built by an earlier read but not yet shown, is
    ''' replaced. Construction errors are swallowed and leave the field Nothing.
    ''' </summary>
    Public Shared Property AutoImport As AutoImport
        Get
            If (objAutoImport Is Nothing) Then
                Try
                    objAutoImport = New AutoImport()

                Catch ex As Exception


                End Try

            ElseIf objAutoImport.IsHandleCreated = False Then
                Try
                    objAutoImport = Nothing
                    objAutoImport = New AutoImport()
                Catch ex As Exception

                End Try

            End If

            ' This runs on every read, not only after creation. Passing MainForm creates the main
            ' form if it does not exist yet.
            objUtil.setlocation(objAutoImport, MainForm)

            Return objAutoImport

        End Get
        Set(value As AutoImport)
            objAutoImport = value
        End Set
    End Property

    Public Shared ReadOnly Property Extensions As extensionBase
        Get
            If (objExtensions Is Nothing) Then
                objExtensions = New extensionBase()
            End If
            Return objExtensions
        End Get
    End Property

    Public Shared Property UmbreitSession() As String
        Set(ByVal value As String)
            strUmbreitSession = value
        End Set
        Get
            Return strUmbreitSession
        End Get
    End Property

    Public Shared Property UmbreitLastLogin() As Date
        Set(ByVal value As Date)
            datUmbreitLastLogin = value
        End Set
        Get
            Return datUmbreitLastLogin
        End Get
    End Property

    Public Shared Property kritHolder() As clsKritHolder
        Set(ByVal value As clsKritHolder)
            objKritHolder = value
        End Set
        Get
            Return objKritHolder
        End Get
    End Property

    ''' <summary>
    ''' Drops the current criteria holder and stores a newly constructed one, so kritHolder and
    ''' every later caller see the same new instance.
    ''' </summary>
    Public Shared Function getNewKritHolder() As clsKritHolder
        Try
            objKritHolder = Nothing
        Catch ex As Exception

        End Try

        objKritHolder = New clsKritHolder()

        Return kritHolder()

    End Function

#Region "20120901"

    Public Shared Property frmSplashscreen() As Splashscreen
        Set(ByVal value As Splashscreen)
            objSplashscreen = value
        End Set
        Get
            Return objSplashscreen
        End Get
    End Property


    ''' <summary>
    ''' The field is created when the class is first used. The getter still recreates it if a caller
    ''' has set it to Nothing, so a read does not hand out Nothing after such a reset.
    ''' </summary>
    Public Shared Property GlobaleVariablen() As GlobalVar
        Set(ByVal value As GlobalVar)
            objGlobalVar = value
        End Set
        Get

            If (objGlobalVar Is Nothing) Then
                objGlobalVar = New GlobalVar()
            End If
            Return objGlobalVar
        End Get
    End Property

    Public Shared Property Searchhandler As clsSearchHandler
        Set(ByVal value As clsSearchHandler)
            objSearchHandler = value
        End Set
        Get

            If (objSearchHandler Is Nothing) Then
                objSearchHandler = New clsSearchHandler()
            End If
            Return objSearchHandler
        End Get
    End Property

    Public Shared Property VLBSession() As String
        Set(ByVal value As String)
            objVLBSession = value
        End Set
        Get
            Return objVLBSession
        End Get
    End Property

    Public Shared Property VLBLastLogin() As Date
        Set(ByVal value As Date)
            datVLBLastLogin = value
        End Set
        Get
            Return datVLBLastLogin
        End Get
    End Property

    Public Shared Property VLBLoginAktiv() As Boolean
        Set(ByVal value As Boolean)
            blnVLBLoginAktiv = value
        End Set
        Get
            Return blnVLBLoginAktiv
        End Get
    End Property

    Public Shared Property BratavanSession() As String
        Set(ByVal value As String)
            strBratavanSession = value
        End Set
        Get
            Return strBratavanSession
        End Get
    End Property

    Public Shared Property BratavanLastLogin() As Date
        Set(ByVal value As Date)
            datBratavanLastLogin = value
        End Set
        Get
            Return datBratavanLastLogin
        End Get
    End Property

    Public Shared Property KNVLastLogin() As Date
        Set(ByVal value As Date)
            datKNVLastLogin = value
        End Set
        Get
            Return datKNVLastLogin
        End Get
    End Property

    Public Shared Property KNVSession() As String
        Set(ByVal value As String)
            strKNVSession = value
        End Set
        Get
            Return strKNVSession
        End Get
    End Property

    ''' <summary>
    ''' Setting the main form loads the saved layout of its notes grid right away. The getter does
    ''' the same when it has to create the form, and it activates a newly created form. If
    ''' construction throws, the base data are replaced by a fresh default clsGrunddaten.
    ''' </summary>
    Public Shared Property MainForm As Artikel_Suchen
        Set(value As Artikel_Suchen)
            objMainForm = value
            objUtil.LoadEvrovanDatagridOptions(objMainForm.grdNotizZettel)
        End Set
        Get

            If (objMainForm Is Nothing) Then
                Try
                    objMainForm = New Artikel_Suchen
                    objUtil.LoadEvrovanDatagridOptions(objMainForm.grdNotizZettel)
                Catch ex As Exception
                    objGrunddaten = New clsGrunddaten
                End Try

                objMainForm.Activate()

            End If

            Return objMainForm

        End Get
    End Property

    ''' <summary>
    ''' Returns the existing order window unchanged and builds one from Grunddaten.SettingsOrder
    ''' only when none exists. Unlike Bestelluebersicht, it never closes the current window.
    ''' </summary>
    Public Shared ReadOnly Property GetCurrentBestellÜbersicht As GALRIVIK_OrderV2
        Get

            If (objGALRIVIK_Order Is Nothing) Then
                objGALRIVIK_Order = New GALRIVIK_OrderV2(Grunddaten.SettingsOrder)
            End If

            Return objGALRIVIK_Order

        End Get
    End Property

    ''' <summary>
    ''' Each read closes and discards the current order window unless its getNoClose is True, then
    ''' builds a new one from Grunddaten.SettingsOrder. Two reads in a row therefore give two
    ''' different windows unless that flag is set. Errors from Close are ignored, and the reference
    ''' is dropped anyway.
    ''' </summary>
    Public Shared Property Bestelluebersicht As GALRIVIK_OrderV2
        Set(value As GALRIVIK_OrderV2)
            objGALRIVIK_Order = value
        End Set
        Get

            If (objGALRIVIK_Order IsNot Nothing) Then
                If (objGALRIVIK_Order.getNoClose = False) Then
                    Try
                        objGALRIVIK_Order.Close()
                    Catch ex As Exception

                    End Try

                    objGALRIVIK_Order = Nothing
                End If
            End If

            If (objGALRIVIK_Order Is Nothing) Then
                objGALRIVIK_Order = New GALRIVIK_OrderV2(Grunddaten.SettingsOrder)
            End If

            Return objGALRIVIK_Order

        End Get
    End Property

    Public Shared Property FormSettings() As frmSettings
        Set(ByVal value As frmSettings)
            objFrmSettings = value
        End Set
        Get
            If (objFrmSettings Is Nothing) Then
                objFrmSettings = New frmSettings
            End If

            Return objFrmSettings
        End Get
    End Property

    ''' <summary>
    ''' Closes any existing settings window and always returns a newly constructed one, which
    ''' FormSettings then also returns. If Close throws, the old reference is still overwritten at
    ''' the end.
    ''' </summary>
    Public Shared ReadOnly Property getNewFormSettings() As frmSettings
        Get
            If (Not objFrmSettings Is Nothing) Then
                Try
                    objFrmSettings.Close()
                    objFrmSettings = Nothing
                Catch ex As Exception

                End Try
            End If

            objFrmSettings = New frmSettings

            Return objFrmSettings

        End Get
    End Property



#Region "20120722: Mit rabattanzeige"

    ''' <summary>
    ''' Zeigt den Artikel in allen Fenstern an. Diese Funktion ist für die auto - Update Funktion (Unbekannt nach Bekannt)
    ''' </summary>
    ''' <param name="Artikel"></param>
    ''' <param name="RabattAnzeigen"></param>
    ''' <param name="forceUpdate"></param>
    ''' <remarks></remarks>
    Public Shared Sub showDetailArtikel(ByRef Artikel As clsBaseArtikel, ByVal RabattAnzeigen As Boolean, Optional ByVal forceUpdate As Boolean = False, Optional FocusArtikel As Boolean = True)

        ' Goes through propArtikel_Suche_Einzel, so the single-article view, and with it the main
        ' form, is created on demand before the article is shown. All four arguments are passed on
        ' unchanged.
        ObjectHandler.propArtikel_Suche_Einzel.showArtikel(Artikel, RabattAnzeigen, forceUpdate, FocusArtikel)

    End Sub

#End Region

    Public Shared Property propArtikel_Suche_Einzel As Artikel_Suchen_Einzel
        Set(ByVal value As Artikel_Suchen_Einzel)
            objArtikel_Suche_Einzel = value
        End Set
        Get
            If (objArtikel_Suche_Einzel Is Nothing) Then
                Try
                    ' Passes the MainForm property, so the main form is created first if needed.
                    ' This getter passes True as the second argument, while
                    ' getNewArtikel_Suche_Einzel passes False. If construction throws, the error
                    ' is swallowed and Nothing is returned.
                    objArtikel_Suche_Einzel = New Artikel_Suchen_Einzel(MainForm, True)
                Catch ex As Exception
                End Try

            End If

            Return objArtikel_Suche_Einzel
        End Get
    End Property

    Public Shared Property propArtikel_Suche_Liste As Artikel_Suchen_Liste
        Set(ByVal value As Artikel_Suchen_Liste)
            objArtikel_Suche_Liste = value
        End Set
        Get
            If (objArtikel_Suche_Liste Is Nothing) Then
                Try
                    ' Passes the objMainForm field, not the MainForm property. The list view
                    ' therefore gets whatever main form exists at this moment, possibly Nothing,
                    ' and no main form is created here.
                    objArtikel_Suche_Liste = New Artikel_Suchen_Liste(objMainForm, True)
                Catch ex As Exception
                End Try

            End If

            Return objArtikel_Suche_Liste
        End Get
    End Property

    Public Shared Property propArtikel_Suche_Spalte As Artikel_Suchen_Spalten
        Set(ByVal value As Artikel_Suchen_Spalten)
            objArtikel_Suche_Spalte = value
        End Set
        Get
            If (objArtikel_Suche_Spalte Is Nothing) Then
                Try
                    ' Like the list view, this takes the objMainForm field directly and does not
                    ' create the main form.
                    objArtikel_Suche_Spalte = New Artikel_Suchen_Spalten(objMainForm, True)
                Catch ex As Exception

                End Try

            End If
            Return objArtikel_Suche_Spalte
        End Get
    End Property

    Public Shared Property propArtikel_Suche_SlideShow As Artikel_Suchen_SlideShow
        Set(ByVal value As Artikel_Suchen_SlideShow)
            objArtikel_Suche_SlideShow = value
        End Set
        Get
            If (objArtikel_Suche_SlideShow Is Nothing) Then
                Try
                    objArtikel_Suche_SlideShow = New Artikel_Suchen_SlideShow()
                Catch ex As Exception

                End Try

            End If

            Return objArtikel_Suche_SlideShow
        End Get
    End Property

    Public Shared Property propArtikel_Filter As Artikel_Filter
        Set(ByVal value As Artikel_Filter)
            objArtikel_Filter = value
        End Set
        Get
            If (objArtikel_Filter Is Nothing) Then
                Try
                    objArtikel_Filter = New Artikel_Filter()

                Catch ex As Exception


                End Try

            End If
            Return objArtikel_Filter
        End Get
    End Property

    ''' <summary>
    ''' Saves all grid layouts first, then closes the current column view and builds a replacement
    ''' with False as the second argument. objArtikel_Suche_Spalte must already be set, because
    ''' Close is called on it without a check.
    ''' </summary>
    Public Shared Function getNewArtikel_Suche_Spalte() As Artikel_Suchen_Spalten
        SaveGridSettings()

        objArtikel_Suche_Spalte.Close()
        objArtikel_Suche_Spalte = Nothing
        objArtikel_Suche_Spalte = New Artikel_Suchen_Spalten(MainForm, False)


        Return objArtikel_Suche_Spalte
    End Function

    ''' <summary>
    ''' Only drops the reference to the old slideshow view. The old view is not closed here, and no
    ''' grid settings are saved, since the slideshow has no grid in SaveGridSettings.
    ''' </summary>
    Public Shared Function getNewArtikel_Suche_SlideShow() As Artikel_Suchen_SlideShow
        objArtikel_Suche_SlideShow = Nothing
        objArtikel_Suche_SlideShow = New Artikel_Suchen_SlideShow()
        Return objArtikel_Suche_SlideShow
    End Function

    ''' <summary>
    ''' Saves the grid layouts before replacing the list view, so column settings survive the
    ''' rebuild. The old list view is not closed here.
    ''' </summary>
    Public Shared Function getNewArtikel_Suche_Liste() As Artikel_Suchen_Liste
        SaveGridSettings()

        objArtikel_Suche_Liste = Nothing
        objArtikel_Suche_Liste = New Artikel_Suchen_Liste(MainForm, False)


        Return objArtikel_Suche_Liste


    End Function

    Public Shared Function getNewArtikel_Suche_Einzel() As Artikel_Suchen_Einzel

        ' Follows the same order as the list view: save the layouts, drop the reference, build the
        ' view with False.
        SaveGridSettings()
        objArtikel_Suche_Einzel = Nothing
        objArtikel_Suche_Einzel = New Artikel_Suchen_Einzel(MainForm, False)


        Return objArtikel_Suche_Einzel
    End Function

    Public Shared Function getNewArtikel_Filter() As Artikel_Filter
        objArtikel_Filter = Nothing
        objArtikel_Filter = New Artikel_Filter()
        Return objArtikel_Filter
    End Function

    ''' <summary>
    ''' Speichert die Einstellungen der Datagrids
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub SaveGridSettings()
        ' Only views that currently exist are saved. The column view contributes three grids, and
        ' the list and single views contribute one each.
        If (objArtikel_Suche_Spalte IsNot Nothing) Then
            objUtil.saveEvrovanDatagridOptions(objArtikel_Suche_Spalte.grdArtikel)
            objUtil.saveEvrovanDatagridOptions(objArtikel_Suche_Spalte.grdWarengruppen)
            objUtil.saveEvrovanDatagridOptions(objArtikel_Suche_Spalte.grdLieferanten)
        End If

        If (objArtikel_Suche_Liste IsNot Nothing) Then
            objUtil.saveEvrovanDatagridOptions(objArtikel_Suche_Liste.grdArtikel)
        End If

        If (objArtikel_Suche_Einzel IsNot Nothing) Then
            objUtil.saveEvrovanDatagridOptions(objArtikel_Suche_Einzel.grdArtikel)
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Created once with Grunddaten.Allgemein and opened immediately. Later reads return the same
    ''' object without checking or reopening the connection.
    ''' </summary>
    Public Shared ReadOnly Property ComLagerServer As clsComLagerServer
        Get

            If (objComLagerServer Is Nothing) Then
                objComLagerServer = New clsComLagerServer(Grunddaten.Allgemein)
                objComLagerServer.OpenConnection()
            End If

            Return objComLagerServer

        End Get
    End Property

    ''' <summary>
    ''' VLBZugang, BratavanZugang, propKOEZugaang and KNVZugang are instance properties, yet they
    ''' read and write Shared fields. Every ObjectHandler instance therefore sees and replaces the
    ''' same access objects.
    ''' </summary>
    Public Overloads Property VLBZugang() As clsVLBZugang
        Set(ByVal value As clsVLBZugang)
            objVLBZugang = value
        End Set
        Get

            If (objVLBZugang Is Nothing) Then
                objVLBZugang = New clsVLBZugang
            End If

            Return objVLBZugang
        End Get
    End Property


    Public Overloads Property BratavanZugang() As clsBratavanZugang
        Set(ByVal value As clsBratavanZugang)
            objBratavanZugang = value
        End Set
        Get

            If (objBratavanZugang Is Nothing) Then
                objBratavanZugang = New clsBratavanZugang
            End If

            Return objBratavanZugang
        End Get
    End Property

    Public Overloads Property propKOEZugaang() As clsKOEZugang
        Set(ByVal value As clsKOEZugang)
            objKOEZugang = value
        End Set
        Get

            If (objKOEZugang Is Nothing) Then
                objKOEZugang = New clsKOEZugang
            End If

            Return objKOEZugang
        End Get
    End Property


    ''' <summary>
    ''' Unlike the other access properties, this getter never creates an object. It returns Nothing
    ''' until a value has been assigned.
    ''' </summary>
    Public Overloads Property KNVZugang() As clsKNVZugang
        Set(ByVal value As clsKNVZugang)
            objKNVZugang = value
        End Set
        Get

            Return objKNVZugang
        End Get
    End Property

    ''' <summary>
    ''' The first read loads the base data from the XML file at clsGrunddaten.SaveXMLPath. If
    ''' loading throws, a default clsGrunddaten is used and is not written back. Later reads return
    ''' the cached object.
    ''' </summary>
    Public Shared Property Grunddaten() As clsGrunddaten
        Set(ByVal value As clsGrunddaten)
            objGrunddaten = value
        End Set
        Get

            If (objGrunddaten Is Nothing) Then
                Try
                    objGrunddaten = objXML.getPropertiesFromXML(clsGrunddaten.SaveXMLPath)

                Catch ex As Exception
                    objGrunddaten = New clsGrunddaten()

                End Try


            End If

            Return objGrunddaten

        End Get
    End Property


    ''' <summary>
    ''' On the first read, if GLOBAL.xml is missing, writes one whose GlobalPath is
    ''' clsGrunddaten.SaveXMLPath. It then always loads the object back from that file, so an
    ''' existing file overrides the default. On any error, the default path is kept in memory only.
    ''' </summary>
    Public Shared Property GlobalPath() As clsGlobalPath
        Set(ByVal value As clsGlobalPath)
            objGlobalPath = value
        End Set
        Get

            If (objGlobalPath Is Nothing) Then
                Try
                    objGlobalPath = New clsGlobalPath
                    If (IO.File.Exists(SaveGlobalPath) = False) Then
                        objGlobalPath.GlobalPath = clsGrunddaten.SaveXMLPath
                        objXML.XMLSerialize(Of clsGlobalPath)(objGlobalPath, SaveGlobalPath)
                    End If

                    objGlobalPath = DirectCast(objXML.XMLDeserialize(SaveGlobalPath, objGlobalPath.GetType), clsGlobalPath)

                Catch ex As Exception
                    objGlobalPath = New clsGlobalPath

                    objGlobalPath.GlobalPath = clsGrunddaten.SaveXMLPath

                End Try


            End If

            Return objGlobalPath

        End Get
    End Property

    Public Shared Property propSuchString As clsSuchString
        Set(value As clsSuchString)
            objSuchString = value
        End Set
        Get

            If (objSuchString Is Nothing) Then
                ' The search string object is constructed with the shared objUtil instance, so it
                ' uses the same helper object as the rest of this class.
                objSuchString = New clsSuchString(objUtil)
            End If

            Return objSuchString
        End Get
    End Property

    ''' <summary>
    ''' Points to GLOBAL.xml in the application startup folder. It is a public field, so the
    ''' GlobalPath property both reads and writes the file named here.
    ''' </summary>
    Public Shared SaveGlobalPath As String = Application.StartupPath.ToString + "\GLOBAL.xml"


    ''' <summary>
    ''' Returns a new picture box with no parent, 50 by 61 pixels, with a single-line border. The
    ''' caller must add it to a container.
    ''' </summary>
    Public Shared Function getSmallPictureBox() As PictureBox
        Dim pic As New PictureBox
        pic.Width = 50
        pic.Height = 61
        pic.BorderStyle = BorderStyle.FixedSingle

        getSmallPictureBox = pic
        Exit Function

    End Function

    Private Shared strInternetSuchbegriff As String = ""

    Public Shared Property InternetSuchbegriff() As String
        Set(ByVal value As String)
            strInternetSuchbegriff = value
        End Set
        Get
            Return strInternetSuchbegriff
        End Get
    End Property

    ''' <summary>
    ''' Creates the SQL connection once and calls initConnection with an empty string and True. If
    ''' the constructor throws, this call returns a separate unconnected clsSQLConnection, and the
    ''' next read tries again. If initConnection throws, the object already stored in the field
    ''' stays cached and later reads return it.
    ''' </summary>
    Public Shared Property LiBraSSQL() As clsSQLConnection
        Set(ByVal value As clsSQLConnection)
            objLIbrasSQL = value
        End Set
        Get
            Try
                If (objLIbrasSQL Is Nothing) Then
                    objLIbrasSQL = New clsSQLConnection()
                    objLIbrasSQL.initConnection("", True)
                End If

            Catch ex As Exception
                Return New clsSQLConnection
            End Try


            Return objLIbrasSQL

        End Get

    End Property

    ''' <summary>
    ''' Alt+1 to Alt+4 switch the main form to the single, list, column or slideshow view. Modifiers
    ''' must equal Alt exactly, so Ctrl+Alt+1 does nothing. F8 is matched regardless of modifiers
    ''' and calls setBaseWWSFrontWindow on a new clsUtils.
    ''' </summary>
    Public Shared Sub Ansichtwechseln(e As KeyEventArgs)
        ' ALT+1 bis ALT+4
        If e.KeyCode = Keys.D1 And e.Modifiers = Keys.Alt Then
            ObjectHandler.MainForm.setAnsicht_Einzel()
        ElseIf e.KeyCode = Keys.D2 And e.Modifiers = Keys.Alt Then
            ObjectHandler.MainForm.setAnsicht_Liste()
        ElseIf e.KeyCode = Keys.D3 And e.Modifiers = Keys.Alt Then
            ObjectHandler.MainForm.setAnsicht_Spalten()
        ElseIf e.KeyCode = Keys.D4 And e.Modifiers = Keys.Alt Then
            ObjectHandler.MainForm.setAnsicht_SlideShow()
        ElseIf e.KeyCode = Keys.F8 Then
            ' wieder von Galrivik zu Basisweb 
            Dim objnperpro As New clsUtils()
            objnperpro.setBaseWWSFrontWindow()
        End If
    End Sub
    Public Shared ReadOnly Property WaitHandler As clsWait
        Get
            If (objWaitHandler Is Nothing) Then
                objWaitHandler = New clsWait
            End If

            Return objWaitHandler
        End Get

    End Property

    Public Shared ReadOnly Property Meldenummern As clsMeldenummern
        Get
            If (objMeldenummer Is Nothing) Then
                objMeldenummer = New clsMeldenummern()
            End If
            Return objMeldenummer
        End Get
    End Property

    ''' <summary>
    ''' Warengruppen and WarengruppenIndex share one lazily created clsWarengruppen and return its
    ''' two different dictionaries.
    ''' </summary>
    Public Shared ReadOnly Property Warengruppen() As Generic.Dictionary(Of Integer, String)
        Get
            If (objWarengruppen Is Nothing) Then
                objWarengruppen = New clsWarengruppen()
            End If

            Return objWarengruppen.Warengruppen()
        End Get


    End Property
    Public Shared ReadOnly Property WarengruppenIndex() As Generic.Dictionary(Of Integer, String)
        Get
            If (objWarengruppen Is Nothing) Then
                objWarengruppen = New clsWarengruppen()
            End If

            Return objWarengruppen.Warengruppenindex()
        End Get


    End Property

    Public Shared Property UmbreitProduktgruppen As clsUmbreitProduktgruppen
        Get
            If (objUmbreitProduktgruppen Is Nothing) Then
                objUmbreitProduktgruppen = New clsUmbreitProduktgruppen()
            End If
            Return objUmbreitProduktgruppen
        End Get
        Set(value As clsUmbreitProduktgruppen)
            objUmbreitProduktgruppen = value
        End Set
    End Property

    Public Shared ReadOnly Property Sprachen As clsSprachen
        Get
            If (objSprachen Is Nothing) Then
                objSprachen = New clsSprachen()
            End If
            Return objSprachen
        End Get
    End Property

    Public Shared Sub showPushInfo(ByVal strInfo As String, ByVal anzeigeDauerSekunden As Integer)
        ' Keeps at most one push message window. A previous PushInfo is closed before a new one is
        ' given strInfo and anzeigeDauerSekunden through showMessage.
        If (objPushInfo IsNot Nothing) Then
            Try
                objPushInfo.Close()
                objPushInfo = Nothing
            Catch ex As Exception

            End Try
        End If

        objPushInfo = New PushInfo
        objPushInfo.showMessage(strInfo, anzeigeDauerSekunden)

    End Sub

    ''' <summary>
    ''' Returns the VLB dictionary of a lazily created clsProduktformen. The clsProduktformen object
    ''' itself stays cached between reads.
    ''' </summary>
    Public Shared ReadOnly Property Produktformen As Dictionary(Of String, String)
        Get
            If objProduktformen Is Nothing Then
                objProduktformen = New clsProduktformen
            End If

            Return objProduktformen.VLB
        End Get
    End Property

End Class
