' Serves image resources from the Quatero.Basis.WPF assembly through read-only properties, each of
' which passes a fixed folder and file name to one of three small helpers that all lead into the
' shared GetIcon. GetIcon builds a pack URI from the folder and name and loads a BitmapImage on
' the first request. It stores the image in a process-wide Collection keyed by "folder:name", so
' later requests from any instance get that same object back. GetImage works separately: it wraps
' a BitmapImage the caller already has in a new Image control of a requested size.
Imports System.Windows
Imports System.Windows.Media.Imaging


''' <summary>
''' Hands out the application's icons as BitmapImage objects loaded from resources in the
''' Quatero.Basis.WPF assembly. All instances share one cache, so each image is loaded once per
''' process and the same object goes to every caller. Changing a returned image changes it
''' everywhere it is shown.
''' </summary>
Public Class EvrovanImageList

    'ImageCache Collection erstellen um die Bitmap zu speichern
    Private Shared objImageCache As Collection = New Collection
    ''' <summary>
    ''' Every cache access goes through this getter, which creates an empty Collection if the shared
    ''' field is Nothing. The field initializer already creates one, so the check matters only if
    ''' the field is set to Nothing, and the first cache serves all later instances.
    ''' </summary>
    Private Shared ReadOnly Property ImageCache() As Collection
        Get
            If objImageCache Is Nothing Then objImageCache = New Collection
            Return objImageCache
        End Get
    End Property

    ''' <summary>
    ''' Delegates to Allg_Papierkorb instead of naming the file again, so both properties return the
    ''' one cached RecycleBin.ico object and the file name is written in one place only.
    ''' </summary>
    Public ReadOnly Property Allg_Abfalleimer() As BitmapImage
        Get
            Return Allg_Papierkorb
        End Get
    End Property
    ''' <summary>
    ''' Each Allg_ property passes only the file name and GetAllgIcon supplies the Allg folder, so
    ''' this loads Images/Allg/Adressen.png and caches it under "Allg:Adressen.png".
    ''' </summary>
    Public ReadOnly Property Allg_Adressen() As BitmapImage
        Get
            Return GetAllgIcon("Adressen.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Adressgruppen() As BitmapImage
        Get
            Return GetAllgIcon("Adressgruppen.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Artikel() As BitmapImage
        Get
            Return GetAllgIcon("Artikel.png")
        End Get
    End Property
    ''' <summary>
    ''' The string must match the compiled resource's file name, hyphen included, not the property
    ''' name: the property has no hyphen while the file name AusrufeZeichenRot-16.png does.
    ''' </summary>
    Public ReadOnly Property Allg_AusrufezeichenRot16() As BitmapImage
        Get
            Return GetAllgIcon("AusrufeZeichenRot-16.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Bearbeiten() As BitmapImage
        Get
            Return GetAllgIcon("Bearbeiten.png")
        End Get
    End Property
    ''' <summary>
    ''' .ico files go through the same BitmapImage path as .png files, and the extension is part of
    ''' the cache key, so one base name with .ico and with .png would give two separate entries.
    ''' </summary>
    Public ReadOnly Property Allg_Auge32() As BitmapImage
        Get
            Return GetAllgIcon("Auge-32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_BriefEmpfangen16() As BitmapImage
        Get
            Return GetAllgIcon("BriefEmpfangen16.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_BriefEmpfangen32() As BitmapImage
        Get
            Return GetAllgIcon("BriefEmpfangen32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_BuchAufgeschlagen16() As BitmapImage
        Get
            Return GetAllgIcon("BuchAufgeschlagen16.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Buecher32() As BitmapImage
        Get
            Return GetAllgIcon("Buecher32.png")
        End Get
    End Property
    Public ReadOnly Property Allg_BuchAufgeschlagen32() As BitmapImage
        Get
            Return GetAllgIcon("BuchAufgeschlagen32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Computer16() As BitmapImage
        Get
            Return GetAllgIcon("Computer-16.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Computer32() As BitmapImage
        Get
            Return GetAllgIcon("Computer-32.ico")
        End Get
    End Property
    ''' <summary>
    ''' The four navigation icons carry 16 only in the property names; the file names have no size,
    ''' so the size shown is whatever the image files themselves contain.
    ''' </summary>
    Public ReadOnly Property Allg_DataMoveFirst16() As BitmapImage
        Get
            Return GetAllgIcon("Data_MoveFirst.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DataMovePrevious16() As BitmapImage
        Get
            Return GetAllgIcon("Data_MovePrevious.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DataMoveNext16() As BitmapImage
        Get
            Return GetAllgIcon("Data_MoveNext.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DataMoveLast16() As BitmapImage
        Get
            Return GetAllgIcon("Data_MoveLast.png")
        End Get
    End Property
    ''' <summary>
    ''' The 16 and 32 variants of one icon are distinct files and distinct cache entries:
    ''' Datenaustausch.ico for the 16 property and Datenaustausch32.ico for the 32 one.
    ''' </summary>
    Public ReadOnly Property Allg_Datenaustausch16() As BitmapImage
        Get
            Return GetAllgIcon("Datenaustausch.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Datenaustausch32() As BitmapImage
        Get
            Return GetAllgIcon("Datenaustausch32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_DoppelPfeilLinks16() As BitmapImage
        Get
            Return GetAllgIcon("DoubleLeftArrow.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DoppelPfeilRechts16() As BitmapImage
        Get
            Return GetAllgIcon("DoubleRightArrow.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DoppelPfeilHoch16() As BitmapImage
        Get
            Return GetAllgIcon("DoubleUpArrow.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DoppelPfeilRunter16() As BitmapImage
        Get
            Return GetAllgIcon("DoubleDownArrow.png")
        End Get
    End Property
    Public ReadOnly Property Allg_DropDown16() As BitmapImage
        Get
            Return GetAllgIcon("DropDown16.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Editor() As BitmapImage
        Get
            Return GetAllgIcon("Editor.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Excel16() As BitmapImage
        Get
            Return GetAllgIcon("Excel-16.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Einstellungen() As BitmapImage
        Get
            Return GetAllgIcon("Einstellungen.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Importieren16() As BitmapImage
        Get
            Return GetAllgIcon("Importieren.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Importieren32() As BitmapImage
        Get
            Return GetAllgIcon("Importieren32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_LeereSeite() As BitmapImage
        Get
            Return GetAllgIcon("Leereseite.png")
        End Get
    End Property
    ''' <summary>
    ''' Renaming the image resource requires changing this literal, while renaming the property has
    ''' no effect on the lookup.
    ''' </summary>
    Public ReadOnly Property Allg_Lineal() As BitmapImage
        Get
            Return GetAllgIcon("Linieal.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Minus() As BitmapImage
        Get
            Return GetAllgIcon("Minus.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Plus() As BitmapImage
        Get
            Return GetAllgIcon("Plus.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Print16() As BitmapImage
        Get
            Return GetAllgIcon("Print16.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Print32() As BitmapImage
        Get
            Return GetAllgIcon("Print32.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Refresh() As BitmapImage
        Get
            Return GetAllgIcon("Refresh.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Refresh48() As BitmapImage
        Get
            Return GetAllgIcon("Refresh48.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Speichern16() As BitmapImage
        Get
            Return GetAllgIcon("Speichern.png")
        End Get
    End Property
    Public ReadOnly Property Allg_SpeichernAlleUser16() As BitmapImage
        Get
            Return GetAllgIcon("SpeichernAlleUser.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Suchen() As BitmapImage
        Get
            Return GetAllgIcon("Suchen.png")
        End Get
    End Property
    Public ReadOnly Property Allg_SuchenWeiter() As BitmapImage
        Get
            Return GetAllgIcon("SuchenWeiter.png")
        End Get
    End Property
    Public ReadOnly Property Allg_SuchenZurueck() As BitmapImage
        Get
            Return GetAllgIcon("SuchenZurueck.png")
        End Get
    End Property
    Public ReadOnly Property Allg_SynchronizeList16() As BitmapImage
        Get
            Return GetAllgIcon("SynchronizeListHS.png")
        End Get
    End Property
    Public ReadOnly Property Allg_evrovanIcon() As BitmapImage
        Get
            Return GetAllgIcon("evrovan.ICO")
        End Get
    End Property
    Public ReadOnly Property Allg_EvrovanLogo32() As BitmapImage
        Get
            Return GetAllgIcon("EvrovanLogo32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_LiBraS48() As BitmapImage
        Get
            Return GetAllgIcon("LiBraS48.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Tabelle16() As BitmapImage
        Get
            Return GetAllgIcon("TableHS.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Tablet24() As BitmapImage
        Get
            Return GetAllgIcon("Tablet24.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Verschieben() As BitmapImage
        Get
            Return GetAllgIcon("Verschieben.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Webservice16() As BitmapImage
        Get
            Return GetAllgIcon("Webservice-16.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Webservice32() As BitmapImage
        Get
            Return GetAllgIcon("Webservice-32.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_PrintPreview16() As BitmapImage
        Get
            Return GetAllgIcon("PrintPreview16.png")
        End Get
    End Property
    Public ReadOnly Property Allg_PrintPreview96() As BitmapImage
        Get
            Return GetAllgIcon("PrintPreview96.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Printer128() As BitmapImage
        Get
            Return GetAllgIcon("Printer128.png")
        End Get
    End Property
    ''' <summary>
    ''' Allg_minus48 and Allg_Minus load different files, minus48.png and Minus.png, so they are
    ''' separate cache entries; each literal keeps the letter case of its resource name as written.
    ''' </summary>
    Public ReadOnly Property Allg_minus48() As BitmapImage
        Get
            Return GetAllgIcon("minus48.png")
        End Get
    End Property
    Public ReadOnly Property Allg_MinusCircle48() As BitmapImage
        Get
            Return GetAllgIcon("MinusCircle48.png")
        End Get
    End Property
    Public ReadOnly Property Allg_PlusCircle48() As BitmapImage
        Get
            Return GetAllgIcon("PlusCircle48.png")
        End Get
    End Property
    Public ReadOnly Property Allg_plus48() As BitmapImage
        Get
            Return GetAllgIcon("plus48.png")
        End Get
    End Property
    Public ReadOnly Property Allg_LeftArrow128() As BitmapImage
        Get
            Return GetAllgIcon("LeftArrow128.png")
        End Get
    End Property
    Public ReadOnly Property Allg_LeftArrowDouble128() As BitmapImage
        Get
            Return GetAllgIcon("LeftArrowDouble128.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Kalender128() As BitmapImage
        Get
            Return GetAllgIcon("Kalender128.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Kopieren() As BitmapImage
        Get
            Return GetAllgIcon("Kopieren.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Kunde96() As BitmapImage
        Get
            Return GetAllgIcon("Kunde96.png")
        End Get
    End Property
    ''' <summary>
    ''' Allg_Abfalleimer returns this property's value, so the first read through either property
    ''' loads RecycleBin.ico and the other reuses that entry.
    ''' </summary>
    Public ReadOnly Property Allg_Papierkorb() As BitmapImage
        Get
            Return GetAllgIcon("RecycleBin.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Editor128() As BitmapImage
        Get
            Return GetAllgIcon("Editor128.png")
        End Get
    End Property
    Public ReadOnly Property Allg_Warnung() As BitmapImage
        Get
            Return GetAllgIcon("warning.ico")
        End Get
    End Property
    Public ReadOnly Property Allg_Error() As BitmapImage
        Get
            Return GetAllgIcon("eventlogError.ico")
        End Get
    End Property


    'ProgSymbol
    Public ReadOnly Property ProgSymbol_AufmassApp16() As BitmapImage
        Get
            ' ProgSymbol_ properties use GetProgSymboleIcon, which names the ProgSymbole folder,
            ' so this loads Images/ProgSymbole/AufmassApp16.ico and caches it as
            ' "ProgSymbole:AufmassApp16.ico".
            Return GetProgSymboleIcon("AufmassApp16.ico")
        End Get
    End Property
    Public ReadOnly Property ProgSymbol_AufmassApp32() As BitmapImage
        Get
            Return GetProgSymboleIcon("AufmassApp32.ico")
        End Get
    End Property
    Public ReadOnly Property ProgSymbol_Projektauftrag() As BitmapImage
        Get
            Return GetProgSymboleIcon("Projektauftrag24.ico")
        End Get
    End Property
    Public ReadOnly Property ProgSymbol_ELO24() As BitmapImage
        Get
            Return GetProgSymboleIcon("ELO24.ico")
        End Get
    End Property

    'ProjektRegie
    Public ReadOnly Property ProjektRegie_Einzelansicht16() As BitmapImage
        Get
            ' ProjektRegie_ properties read from Images/ProjektRegie, and because the folder is
            ' part of the key, a file with the same name in Allg would be a separate entry.
            Return GetProjektRegieIcon("Einzelansicht.png")
        End Get
    End Property
    Public ReadOnly Property ProjektRegie_Papieransicht16() As BitmapImage
        Get
            Return GetProjektRegieIcon("Papieransicht.png")
        End Get
    End Property
    Public ReadOnly Property ProjektRegie_GeteilteAnsicht16() As BitmapImage
        Get
            Return GetProjektRegieIcon("GeteilteAnsicht.png")
        End Get
    End Property

    ''' <summary>
    ''' Declared without As, so it returns Object; the calling properties, declared As BitmapImage,
    ''' convert the result at run time, which compiles only with Option Strict Off.
    ''' </summary>
    Private Function GetAllgIcon(ByVal IconName As String)
        Return GetIcon("Allg", IconName)
    End Function
    Private Function GetProjektRegieIcon(ByVal IconName As String)
        Return GetIcon("ProjektRegie", IconName)
    End Function
    ''' <summary>
    ''' Unlike the other two helpers this one declares BitmapImage, so the Object returned by
    ''' GetIcon is converted here rather than in the property.
    ''' </summary>
    Private Function GetProgSymboleIcon(ByVal IconName As String) As BitmapImage
        Return GetIcon("ProgSymbole", IconName)
    End Function

    ''' <summary>
    ''' Creates a new Image control on each call, because a WPF element can sit in only one place in
    ''' the visual tree while the source S may be the shared cached bitmap. For example,
    ''' GetImage(Allg_Plus, 16, 16) yields a 16 by 16 Image showing Plus.png, and a second call
    ''' yields a second control over the same bitmap.
    ''' </summary>
    Public Function GetImage(ByVal S As BitmapImage, ByVal AWidth As Double, ByVal AHeight As Double) As Controls.Image
        Dim Icon = New Controls.Image
        ' Width and Height are in device-independent units, and with the Image default Stretch of
        ' Uniform the bitmap is scaled to fit with its aspect ratio kept.
        Icon.Width = AWidth
        Icon.Height = AHeight
        Icon.Source = S
        Return Icon
    End Function
    ''' <summary>
    ''' Pfad names the subfolder under Images, and IconName is the file name with its extension.
    ''' For example, GetIcon("Allg", "Plus.png") loads Images/Allg/Plus.png from the
    ''' Quatero.Basis.WPF assembly and caches it under the key "Allg:Plus.png".
    ''' </summary>
    Public Shared Function GetIcon(ByVal Pfad As String, ByVal IconName As String)

        ' The same key string is built here, in Add and in Item, so all three must use the
        ' identical format. A name containing ":" can share a key with another pair, e.g. folder
        ' "A" with name "B:C" and folder "A:B" with name "C" both give "A:B:C".
        If Not ImageCache.Contains(Pfad & ":" & IconName) Then

            Dim objImage = New BitmapImage
            ' BeginInit and EndInit bracket the setup: UriSource must be assigned between them,
            ' and EndInit is where the BitmapImage starts loading from that URI.
            objImage.BeginInit()
            ' The pack URI resolves against the Quatero.Basis.WPF assembly, so the file must
            ' be compiled there as a Resource under Images/<Pfad>/. An image that lives only
            ' in the calling application is not found by this path.
            objImage.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/" & Pfad & "/" & IconName)
            ' If the resource cannot be found or decoded, the exception leaves this method before
            ' Add runs, so nothing is cached and the next request for the same key tries the load
            ' again.
            objImage.EndInit()

            'Icon in Liste speichern
            ImageCache.Add(objImage, Pfad & ":" & IconName)

        End If

        ' Item looks up the entry by its string key and returns it as Object, which matches this
        ' function's undeclared return type.
        Return ImageCache.Item(Pfad & ":" & IconName)
    End Function

End Class
