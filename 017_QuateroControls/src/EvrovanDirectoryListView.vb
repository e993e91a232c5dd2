' Shows one folder's subfolders and files in a WinForms ListView with shell icons and thumbnails,
' and lets users browse, open, sort, add, paste, drop, rename and delete entries. LoadDirectory
' builds the image lists, columns, column formats and items, then restores a saved sort.
' ReLoadDirectory rebuilds only the images and items for the folder in CurrentDirectory. Adding
' files, folders, pasted entries, dropped entries and dragged Outlook mails all end with a reload
' of the current folder. Path building relies on CurrentDirectory ending in a backslash, and
' sorting relies on column header texts matching the keys in EvrovanColumnFormats.
Imports System.IO
Imports System.Collections.ObjectModel
Imports System.Runtime.InteropServices
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.IxmeTo.UtilDienst
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class EvrovanDirectoryListView
    Inherits ListView

    ''' <summary>
    ''' Builds a 128×128 image list and a 16×16 image list for one folder, keyed by file name, so
    ''' that items from SetFileList can find their picture through ImageKey.
    ''' </summary>
    Private Class ImageListDirectoryLoader
        Public Sub New()
            ' Both lists use 32-bit colour so that icon and PNG transparency is kept.
            Me.LargeImageList = New ImageList
            Me.LargeImageList.ImageSize = New Size(128, 128)
            Me.LargeImageList.ColorDepth = ColorDepth.Depth32Bit

            Me.SmallImageList = New ImageList
            Me.SmallImageList.ImageSize = New Size(16, 16)
            Me.SmallImageList.ColorDepth = ColorDepth.Depth32Bit
        End Sub

        ''' <summary>
        ''' Returns False without touching the lists when the folder does not exist; otherwise it
        ''' fills both lists and returns True. Image files become thumbnails and all other files get
        ''' their shell icon. The "FolderOpen" entries are added on every successful run, even when
        ''' the file count is over the limit.
        ''' </summary>
        Public Function LoadImageLists(ByVal nFolder As String) As Boolean
            If Not Directory.Exists(nFolder) Then
                Return False
            Else
                Dim DirInfo As DirectoryInfo = New DirectoryInfo(nFolder)

                ' Reads every file with no pattern, so the image lists can hold keys for files
                ' that SetFileList later filters out by its pattern.
                Dim Files As FileInfo() = DirInfo.GetFiles()

                Dim ImageLoaded As Boolean = False

                ' One extractor serves the whole loop. If the folder holds more than
                ' MaxFilesLoadImages files, the loop is skipped: file items then get no picture,
                ' while folder items still show "FolderOpen".
                Dim ie As New IconExtractor()

                ' nur bis MaxFiles Dateien laden
                If Files.Count <= Me.MaxFilesLoadImages Then
                    ' Large Images
                    For Each filetmp As FileInfo In Files
                        ' Reset for each file, so a failed thumbnail for one file does not stop
                        ' the icon fallback for the next.
                        ImageLoaded = False

                        If IsImage(filetmp.Extension) Then
                            ' Any failure while opening or decoding leaves ImageLoaded False, and
                            ' the file gets a shell icon instead.
                            Try
                                ' Image laden und skalieren
                                Dim sm2 As New System.IO.FileStream(filetmp.FullName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                                Dim img As System.Drawing.Image = System.Drawing.Image.FromStream(sm2)
                                sm2.Close()

                                ' Only images smaller than 128 in both directions are centred on a
                                ' blank 128×128 canvas. A 200×50 image goes into the list as it
                                ' is, and the ImageList stretches it to its 128×128 size.
                                If img.Size.Width < 128 AndAlso img.Size.Height < 128 Then
                                    ' Image zentieren
                                    Dim vollbild As New Bitmap(128, 128)
                                    Dim g As Graphics = Graphics.FromImage(vollbild)
                                    ' Worked example: a 40×20 image gives x = 64 − 20 = 44 and y =
                                    ' 64 − 10 = 54, so the picture sits in the middle of the
                                    ' canvas.
                                    Dim x As Integer = Math.Round(64 - (img.Width / 2), 0)
                                    Dim y As Integer = Math.Round(64 - (img.Height / 2), 0)

                                    g.DrawImage(img, x, y)

                                    Me.LargeImageList.Images.Add(filetmp.Name, vollbild)
                                Else
                                    Me.LargeImageList.Images.Add(filetmp.Name, img)
                                End If

                                ImageLoaded = True
                            Catch ex As Exception
                                ' Laden fehlgeschlagen!
                            End Try
                        End If

                        ' Covers both non-image extensions and images that failed to load.
                        If Not ImageLoaded Then
                            Dim ico As Icon = ie.Extract(filetmp.FullName, IconSize.Large)

                            ' Icon zentieren
                            Dim Vollbild As New Bitmap(128, 128)
                            Dim g As Graphics = Graphics.FromImage(Vollbild)
                            ' A 32-pixel icon drawn at 48,48 leaves 48 pixels on each side of the
                            ' 128-pixel canvas, so it is centred.
                            g.DrawIcon(ico, 48, 48)

                            Me.LargeImageList.Images.Add(filetmp.Name, Vollbild)
                        End If

                        ' Small Images
                        Me.SmallImageList.Images.Add(filetmp.Name, ie.Extract(filetmp.FullName, IconSize.Small))
                    Next
                End If

                ' Folder items in SetFileList point to this shared key, so the key has to match
                ' "FolderOpen" exactly.
                Me.LargeImageList.Images.Add("FolderOpen", My.Resources.Folder128)
                Me.SmallImageList.Images.Add("FolderOpen", My.Resources.FolderOpen_48)

                Return True
            End If
        End Function

        ''' <summary>
        ''' Upper limit on the number of files in a folder for which thumbnails and icons are still
        ''' built.
        ''' </summary>
        Public Property MaxFilesLoadImages As Integer = 500

        ''' <summary>
        ''' The match ignores case because the extension is upper-cased first. A missing extension
        ''' (Nothing) or an unlisted one counts as not an image.
        ''' </summary>
        Private Function IsImage(ByVal nFileExtension As String) As Boolean
            If nFileExtension Is Nothing Then Return False

            Select Case nFileExtension.ToUpper()
                Case ".JPG", ".GIF", ".ICO", ".PNG", ".BMP", ".JPEG", ".IMG", ".PIC", ".TIF", ".TIFF"
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        Public Property LargeImageList As ImageList
        Public Property SmallImageList As ImageList

        ''' <summary>
        ''' Gets a file's shell icon through SHGetFileInfo.
        ''' </summary>
        Public Class IconExtractor
            ''' <summary>
            ''' The ANSI entry point is used, so the fixed-length strings in SHFILEINFO are
            ''' marshalled as single-byte character arrays.
            ''' </summary>
            Private Declare Function SHGetFileInfo Lib "shell32" Alias "SHGetFileInfoA" (ByVal pszPath As String, _
                ByVal dwFileAttributes As Integer, _
                ByRef psfi As SHFILEINFO, _
                ByVal ByValcbFileInfo As Integer, _
                ByVal uFlags As Integer) As Integer

            Private Const SHGFI_ICON As Integer = &H100
            Private Const SHGFI_SMALLICON As Integer = &H1
            Private Const SHGFI_LARGEICON As Integer = &H0 ' Large Icon 
            Private Const SHGFI_USEFILEATTRIBUTES As Integer = &H10

            ''' <summary>
            ''' Builds the SHGetFileInfo flags from the requested size and then wraps the returned
            ''' icon handle. Large asks for the default icon size because SHGFI_LARGEICON is zero;
            ''' any other size adds SHGFI_SMALLICON.
            ''' </summary>
            Public Function Extract(ByVal File As String, ByVal Size As IconSize, Optional ByVal UseFileAttributes As Integer = 1) As Icon
                ' Prepare values:
                Dim fi As New SHFILEINFO
                Dim flags As Int32
                Select Case Size
                    Case IconSize.Large ' 32 x 32 pixels 
                        flags = SHGFI_ICON
                    Case Else 'Small (16 x 16 pixels) 
                        flags = SHGFI_ICON Or SHGFI_SMALLICON
                End Select
                ' Any non-zero value adds SHGFI_USEFILEATTRIBUTES, so the icon is chosen from the
                ' name and extension alone. The default of 1 always does this.
                If UseFileAttributes Then
                    flags = flags Or SHGFI_USEFILEATTRIBUTES
                End If
                'Do the work:
                SHGetFileInfo(File, 0, fi, Marshal.SizeOf(fi), flags)
                ' fi.hIcon is filled by the shell call just above; the icon object wraps that
                ' handle.
                Return Icon.FromHandle(fi.hIcon)

            End Function

            ''' <summary>
            ''' Shortcut for a small icon looked up by file attributes.
            ''' </summary>
            Public Function Extract(ByVal File As String) As Icon
                Return Extract(File, IconSize.Small, 1)
            End Function

            ''' <summary>
            ''' The field order and the fixed string lengths (260 and 80) must match the native
            ''' structure, because Marshal.SizeOf(fi) tells the shell how large the buffer is.
            ''' </summary>
            Private Structure SHFILEINFO
                Public hIcon As System.IntPtr

                Public iIcon As Integer

                Public dwAttributes As Integer

                ''' <summary>
                ''' ByValTStr with SizeConst embeds the characters inside the structure rather than
                ''' passing a string pointer.
                ''' </summary>
                <VBFixedString(260), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=260)> Public szDisplayName As String

                <VBFixedString(80), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=80)> Public szTypeName As String
            End Structure
        End Class

        ''' <summary>
        ''' Any value other than Large is treated as Small by Extract.
        ''' </summary>
        Public Enum IconSize
            Small = 0
            Large = 1
        End Enum

    End Class

#Region "ListViewSorter"
    ' Implements the manual sorting of items by columns.
    Private Class ListViewSorter
        Implements System.Collections.IComparer

        Public Sub New()
            ' Initialize the column to '0'.
            Column = 0
            LastColumn = 0
        End Sub

        ''' <summary>
        ''' Compares the text of one column of two items. It picks integer, double, date or string
        ''' comparison from the format registered under that column's header text. It returns 0 for
        ''' anything that is not a ListViewItem, for items not shown in an EvrovanDirectoryListView,
        ''' and for a column index beyond the header count.
        ''' </summary>
        Public Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim returnVal As Integer

            If Not (TypeOf o1 Is ListViewItem) Then Return 0
            If Not (TypeOf o2 Is ListViewItem) Then Return 0

            ' strX is taken from the second argument and strY from the first. For Descending they
            ' are swapped back, so the comparison runs o1 against o2.
            Dim flvi2 As ListViewItem = CType(o2, ListViewItem)
            Dim strX As String = flvi2.SubItems(ByColumn).Text
            Dim strY As String = CType(o1, ListViewItem).SubItems(ByColumn).Text

            ' Formats and sort order are read from the list view that owns the item, so one sorter
            ' works without holding a reference to its control.
            Dim myListView As EvrovanDirectoryListView = TryCast(flvi2.ListView, EvrovanDirectoryListView)
            If myListView Is Nothing Then Return 0

            ' Guards the header lookup below. Items carry two extra hidden sub-items (FullName,
            ' ElementTyp), so ByColumn can be valid for SubItems but not for Columns.
            If myListView.Columns.Count <= ByColumn Then Return 0

            Dim myformat As EvrovanDirectoryListViewFormatType
            ' The lookup key is the header text. Renaming a header without renaming its format
            ' entry silently falls back to string comparison.
            If myListView.EvrovanColumnFormats.Contains(myListView.Columns(ByColumn).Text) Then
                myformat = myListView.EvrovanColumnFormats(myListView.Columns(ByColumn).Text).DataType
            Else
                ' Default format set to String
                myformat = EvrovanDirectoryListViewFormatType.TypeString
            End If
            ' Determine whether the sort order is descending.
            If flvi2.ListView.Sorting = Windows.Forms.SortOrder.Descending Then
                ' Swapping the two texts turns the comparison around, so no separate negation is
                ' needed for descending order.
                Dim dummy As String = strY
                strY = strX
                strX = dummy
            End If

            ' Integer and double columns pass the text through UtilString.Num1 and NZ before
            ' comparing. This lets a value such as "12 KB" from the size column be compared as a
            ' number.
            If myformat = EvrovanDirectoryListViewFormatType.TypeInteger Then
                ' Compare the two items.
                Dim x As Integer = UtilInt.NZ(UtilString.Num1(strX))
                Dim y As Integer = UtilInt.NZ(UtilString.Num1(strY))
                If x < y Then
                    returnVal = -1
                ElseIf x = y Then
                    returnVal = 0
                ElseIf x > y Then
                    returnVal = 1
                End If
            ElseIf myformat = EvrovanDirectoryListViewFormatType.TypeDouble Then
                Dim x As Double = UtilDouble.NZ(UtilString.Num1(strX))
                Dim y As Double = UtilDouble.NZ(UtilString.Num1(strY))
                If x < y Then
                    returnVal = -1
                ElseIf x = y Then
                    returnVal = 0
                ElseIf x > y Then
                    returnVal = 1
                End If
            ElseIf myformat = EvrovanDirectoryListViewFormatType.TypeDate Then
                ' Parses both texts with CDate in the current culture, the same culture that
                ' SetFileList used to write them.
                returnVal = Date.Compare(CDate(strX), CDate(strY))
            Else
                ' Compare the two items.
                returnVal = [String].Compare(strX, strY)
            End If

            ' Records the column of the latest comparison; OnColumnClick reads it to decide
            ' between toggling the direction and starting a new column.
            LastSort = ByColumn


            Return returnVal
        End Function

        ''' <summary>
        ''' Index into SubItems and Columns of the column being sorted.
        ''' </summary>
        Public Property ByColumn As Integer
            Get
                Return Me.Column
            End Get
            Set(value As Integer)
                Me.Column = value
            End Set
        End Property
        Private Column As Integer

        ''' <summary>
        ''' Column used in the most recent Compare call. It starts at 0, so a first click on column
        ''' 0 toggles the direction instead of starting with Descending.
        ''' </summary>
        Public Property LastSort As Integer
            Get
                Return Me.LastColumn
            End Get
            Set(value As Integer)
                Me.LastColumn = value
            End Set
        End Property
        Private LastColumn As Integer
    End Class
#End Region

#Region "Public Classes"

    ''' <summary>
    ''' Chooses how ListViewSorter compares a column's text; columns without an entry are treated as
    ''' TypeString.
    ''' </summary>
    Public Enum EvrovanDirectoryListViewFormatType
        TypeString
        TypeInteger
        TypeDate
        TypeDouble
    End Enum

    ''' <summary>
    ''' Links a column header text to the data type used for sorting it.
    ''' </summary>
    Public Class EvrovanDirectoryListViewColumnFormat
        Public Sub New(nColumnName As String, nDataType As EvrovanDirectoryListViewFormatType)
            Me.ColumnName = nColumnName
            Me.DataType = nDataType
        End Sub

        Public Property ColumnName As String
        Public Property DataType As EvrovanDirectoryListViewFormatType
    End Class

    ''' <summary>
    ''' Keyed by ColumnName, so each header text can have only one format; adding a second entry
    ''' with the same name throws.
    ''' </summary>
    Public Class EvrovanDirectoryListViewColumnFormatCollection
        Inherits KeyedCollection(Of String, EvrovanDirectoryListViewColumnFormat)
        Protected Overrides Function GetKeyForItem(item As EvrovanDirectoryListViewColumnFormat) As String
            Return item.ColumnName
        End Function
    End Class
#End Region

    ''' <summary>
    ''' Callback that DateiUmbenennen uses to ask the host to refresh its view.
    ''' </summary>
    Public Delegate Sub DelAnsichtAktualisieren()

    ''' <summary>
    ''' Raised once for each file copied by DateiHinzufügen, after the copy and before the list is
    ''' reloaded.
    ''' </summary>
    Public Event DateiHinzugefügt(ByVal nDatei As EvrovanDirectoryFile)
    ''' <summary>
    ''' Raised on every assignment to CurrentDirectory, including reloads of the same folder.
    ''' </summary>
    Public Event CurrentDirectoryChanged(ByVal nCurrentDirectory As String)

    ''' <summary>
    ''' Backing field of EvrovanCallbackAnsichtAktualisieren.
    ''' </summary>
    Private m_EvrovanCallbackAnsichtAktualisieren As DelAnsichtAktualisieren
    ''' <summary>
    ''' Holds the Outlook instance created by CreateOutlookObject; it is Nothing when Outlook could
    ''' not be started.
    ''' </summary>
    Private m_OutlookObj As Outlook.Application
    ''' <summary>
    ''' Key of the current batch of name prompts; drops and pastes renew it before handling their
    ''' entries.
    ''' </summary>
    Private m_FormStapelKey As String
    ''' <summary>
    ''' Key of the batch that last cleared EvrovanLastAddedFiles.
    ''' </summary>
    Private m_LastFormStapelKey As String = ""
    ''' <summary>
    ''' Folder shown in the list. Path building appends names directly, so the value is expected to
    ''' end with a backslash.
    ''' </summary>
    Private m_CurrentDirectory As String

#Region "Constructor"

    ''' <summary>
    ''' Sets the control options at construction time, before the control has a parent form.
    ''' </summary>
    Public Sub New()
        Call DirectoryListViewOptionenSetzen()
    End Sub

    Private Sub DirectoryListViewOptionenSetzen()
        Me.FullRowSelect = True
        Me.AllowDrop = True

        ' The registry key is copied from Name once, here; a later change of Name does not update
        ' it unless EvrovanRegistryKey is set again.
        Me.EvrovanRegistryKey = Me.Name
        ' The first batch key is created before any drop or paste; each drop and paste replaces
        ' it.
        m_FormStapelKey = EvrovanEingabeBoxStapelCore.CreateFormKey(Me.FindForm())

    End Sub

#End Region

    ''' <summary>
    ''' Full initialisation for a folder: sets the root and current folder, images, columns, formats
    ''' and items, then restores the saved sort. nFolder should end with a backslash because the add
    ''' and navigation methods append names to it.
    ''' </summary>
    Public Sub LoadDirectory(ByVal nFolder As String, Optional ByVal nPattern As String = "*.*")
        Me.EvrovanDirectory = nFolder
        Me.CurrentDirectory = nFolder

        ' The image lists are built before SetFileList adds the items, so each ImageKey already
        ' has an image when the item appears.
        Dim ic As New ImageListDirectoryLoader()
        ic.LoadImageLists(nFolder)
        Me.LargeImageList = ic.LargeImageList
        Me.SmallImageList = ic.SmallImageList

        ' Initialize the column headers.
        Me.Columns.Clear()
        ' The order gives sub-item indexes 0 to 3: name, date, type, size. SetFileList adds its
        ' sub-items in the same order.
        Me.Columns.Add("Name")
        Me.Columns.Add("Änderungsdatum")
        Me.Columns.Add("Typ")
        Me.Columns.Add("Größe")
        ' Column 3 is the size column, which shows right-aligned numbers.
        Me.Columns(3).TextAlign = HorizontalAlignment.Right

        ' These names must equal the header texts above, because ListViewSorter finds formats by
        ' header text.
        Me.EvrovanColumnFormats.Clear()
        Me.EvrovanColumnFormats.Add(New EvrovanDirectoryListViewColumnFormat("Name", EvrovanDirectoryListViewFormatType.TypeString))
        Me.EvrovanColumnFormats.Add(New EvrovanDirectoryListViewColumnFormat("Änderungsdatum", EvrovanDirectoryListViewFormatType.TypeDate))
        Me.EvrovanColumnFormats.Add(New EvrovanDirectoryListViewColumnFormat("Typ", EvrovanDirectoryListViewFormatType.TypeString))
        Me.EvrovanColumnFormats.Add(New EvrovanDirectoryListViewColumnFormat("Größe", EvrovanDirectoryListViewFormatType.TypeInteger))

        Call SetFileList(nFolder, nPattern)

        ' Runs after the items exist, so auto-sizing in Details view can measure their content.
        Call RefreshColumnsWidth()

        ' Sortierung laden
        If Me.EvrovanSaveColumnSort Then
            ' The saved value has the form "column|sortorder". For example, "3|2" sorts the size
            ' column in SortOrder value 2, which is Descending.
            Dim myValue As String = RegistryStr.GetSetting(RegistrySection.Section_Application, Me.EvrovanRegistryKey & "_ColumnSort")
            If Not UtilString.IsStringLeer(myValue) Then
                ' A value that does not split into exactly two parts is ignored, and the list
                ' keeps its unsorted order.
                Dim myParts() As String = myValue.Split("|")
                If myParts.Length = 2 Then
                    If Me.ListViewItemSorter Is Nothing Then
                        ' Create a new instance of the ListViewItemSorter.
                        Me.ListViewItemSorter = New ListViewSorter()
                    End If

                    ' Verify the type of the ListViewItemSorter attached to the ListView.
                    If TypeOf (Me.ListViewItemSorter) Is ListViewSorter Then
                        Dim myListViewSorter As ListViewSorter = DirectCast(Me.ListViewItemSorter, ListViewSorter)
                        ' The sort is only restored when the item sorter is a ListViewSorter,
                        ' either created just above or set earlier.
                        myListViewSorter.ByColumn = UtilInt.NZ(myParts(0))
                        ' The number is converted to a SortOrder before the sort is run.
                        Me.Sorting = UtilInt.NZ(myParts(1))
                        Me.Sort()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces all items with the subfolders first and then the files matching nPattern. Each item
    ''' has four visible sub-items plus the hidden named sub-items FullName and ElementTyp, which
    ''' later actions use instead of the visible text. A folder that does not exist leaves the list
    ''' empty; other errors are shown in a message box.
    ''' </summary>
    Private Sub SetFileList(ByVal nFolder As String, Optional ByVal nPattern As String = "*.*")
        If Me.Items.Count > 0 Then
            ' clear the list first
            Me.Items.Clear()
        End If

        Try
            Dim nItemSub As ListViewItem.ListViewSubItem
            nItemSub = New ListViewItem.ListViewSubItem

            Dim dirInfo As DirectoryInfo = New DirectoryInfo(nFolder)

            ' The list has already been cleared at this point, so a missing folder shows an empty
            ' list.
            If Not dirInfo.Exists Then
                Return
            End If

            Dim Pos As Integer = 0

            ' Folders are added before files, so an unsorted list shows folders at the top.
            For Each dir As DirectoryInfo In dirInfo.GetDirectories()
                If dir Is Nothing Then
                    Continue For
                End If

                Dim nItem As ListViewItem
                nItem = New ListViewItem(Pos.ToString())

                nItem.Text = dir.Name
                ' All folders share the image key added by ImageListDirectoryLoader.
                nItem.ImageKey = "FolderOpen"
                ' Type and size stay empty for folders, so both sub-item indexes still exist for
                ' the sorter.
                nItem.SubItems.Add(dir.LastWriteTime.ToString())
                nItem.SubItems.Add("")
                nItem.SubItems.Add("")

                ' A fresh sub-item per item is required; adding the same instance to two items
                ' would share it.
                nItemSub = New ListViewItem.ListViewSubItem
                nItemSub.Name = "FullName"
                nItemSub.Text = dir.FullName
                nItem.SubItems.Add(nItemSub)

                nItemSub = New ListViewItem.ListViewSubItem
                nItemSub.Name = "ElementTyp"
                ' The folder/file marker is stored as text and read back with UtilInt.NZ in
                ' OnItemActivate.
                nItemSub.Text = ListViewTyp.Ordner
                nItem.SubItems.Add(nItemSub)

                Me.Items.Add(nItem)
                Pos = Pos + 1
            Next

            ' The pattern applies only to files; subfolders are always listed.
            For Each file As FileInfo In dirInfo.GetFiles(nPattern)
                If Not IsNothing(file) Then
                    Dim nItemF As ListViewItem
                    nItemF = New ListViewItem(Pos.ToString())
                    nItemF.Text = file.Name
                    ' The key equals the name under which ImageListDirectoryLoader stored this
                    ' file's image.
                    nItemF.ImageKey = file.Name
                    nItemF.SubItems.Add(file.LastWriteTime.ToString())
                    nItemF.SubItems.Add(file.Extension)
                    ' Sizes are rounded to whole kilobytes with the default .NET rounding to even.
                    ' For example, 1536 bytes gives 1.5 and shows "2 KB", while 2560 bytes gives
                    ' 2.5 and shows "2 KB".
                    nItemF.SubItems.Add(Math.Round(file.Length / 1024, 0).ToString("N0") & " KB")

                    nItemSub = New ListViewItem.ListViewSubItem
                    nItemSub.Name = "FullName"
                    nItemSub.Text = file.FullName
                    nItemF.SubItems.Add(nItemSub)

                    nItemSub = New ListViewItem.ListViewSubItem
                    nItemSub.Name = "ElementTyp"
                    nItemSub.Text = ListViewTyp.Datei
                    nItemF.SubItems.Add(nItemSub)

                    Me.Items.Add(nItemF)
                    Pos = Pos + 1
                End If
            Next
        Catch ex As Exception
            ' Any error, such as denied access while listing, ends the listing and leaves the
            ' items added so far.
            Dim tmptext As String = ex.Message.ToString()
            MessageBox.Show(tmptext, "Info")
        End Try
    End Sub

    ''' <summary>
    ''' Used after each add, delete and drop so that the list shows the current folder contents.
    ''' </summary>
    Public Sub ReLoadCurrentDirectory()
        Call ReLoadDirectory(Me.CurrentDirectory)
    End Sub

    ''' <summary>
    ''' Rebuilds images and items but keeps the existing columns, formats and sorter, and always
    ''' lists with the "*.*" pattern. CurrentDirectory is updated only after the reload, so
    ''' CurrentDirectoryChanged fires after the new items are in place.
    ''' </summary>
    Private Sub ReLoadDirectory(ByVal nFolder As String)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim ic As New ImageListDirectoryLoader
        ic.LoadImageLists(nFolder)
        Me.LargeImageList = ic.LargeImageList
        Me.SmallImageList = ic.SmallImageList

        Call SetFileList(nFolder)
        Call RefreshColumnsWidth()

        Me.CurrentDirectory = nFolder
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub FolderHigher()
        ' The walk stops at EvrovanDirectory by exact string comparison, so both paths must be
        ' written the same way, including case and the trailing backslash.
        If Me.CurrentDirectory <> Me.EvrovanDirectory Then
            ' Worked example: "C:\A\B\" loses its last character to become "C:\A\B". The last
            ' backslash is at index 4, and Substring(0, 5) gives "C:\A\", which keeps the trailing
            ' backslash form.
            Dim myPfad As String = UtilString.Left(Me.CurrentDirectory, Me.CurrentDirectory.Length - 1)
            Dim myPos As Integer = myPfad.LastIndexOf("\")
            myPfad = myPfad.Substring(0, myPos + 1)
            If Directory.Exists(myPfad) Then
                Call ReLoadDirectory(myPfad)
            End If
        End If
    End Sub

    'Override OnItemActivate, called after we have double clicked on a list item.
    Protected Overrides Sub OnItemActivate(ByVal ea As EventArgs)
        ' Activation opens each selected item: folders are browsed into and files are started with
        ' their associated program.
        MyBase.OnItemActivate(ea)

        For Each nItem As ListViewItem In SelectedItems
            Try
                ' The hidden ElementTyp sub-item decides between browsing and opening, not the
                ' visible columns.
                If UtilInt.NZ(nItem.SubItems("ElementTyp").Text) = ListViewTyp.Ordner Then
                    ' FullName has no trailing backslash, so one is added to keep CurrentDirectory
                    ' in the expected form.
                    Call ReLoadDirectory(UtilString.NZ(nItem.SubItems("FullName").Text) & "\")
                Else
                    ' Errors from starting a file are swallowed by the empty Catch, and the loop
                    ' goes on with the next selected item.
                    System.Diagnostics.Process.Start(UtilString.NZ(nItem.SubItems("FullName").Text))
                End If
            Catch
            End Try
        Next
    End Sub

    Protected Overrides Sub OnDragEnter(ByVal drgevent As DragEventArgs)
        MyBase.OnDragEnter(drgevent)
    End Sub

    Protected Overrides Sub OnDragOver(ByVal drgevent As DragEventArgs)
        MyBase.OnDragOver(drgevent)
        ' Move is offered for any data dragged over the list; the real check on the data happens
        ' in OnDragDrop.
        drgevent.Effect = DragDropEffects.Move
    End Sub

    Protected Overrides Sub OnDragDrop(ByVal drgevent As DragEventArgs)
        MyBase.OnDragDrop(drgevent)
        ' A drop without a file list, for example mails dragged from Outlook, yields Nothing and
        ' is handed to the Outlook path.
        Dim uris() As [String] = CType(drgevent.Data.GetData(DataFormats.FileDrop), String())
        If uris IsNot Nothing Then
            ' A fresh key per drop groups all prompts of this drop into one batch.
            ' ResetEvrovanLastAddedFiles clears the added-files list only when this key differs
            ' from the last batch's key.
            m_FormStapelKey = EvrovanEingabeBoxStapelCore.CreateFormKey(Me.FindForm())
            For Each fileuri As String In uris
                If fileuri Is Nothing Then
                    Continue For
                End If
                ' Entries are taken only once a root folder has been set; each dropped path is
                ' then copied as a file or a folder, and paths that are neither are skipped.
                If Not Me.EvrovanDirectory Is Nothing Then
                    If File.Exists(fileuri) Then
                        Call DateiHinzufügen(fileuri, True)
                    ElseIf Directory.Exists(fileuri) Then
                        Call OrdnerHinzufügen(fileuri, True)
                    End If
                End If
            Next

        Else
            ' Outlook E-Mail
            Call DateiHinzufügenOutlook()
        End If
    End Sub

    Protected Overrides Sub OnDragLeave(ByVal e As EventArgs)
        MyBase.OnDragLeave(e)
    End Sub

    Protected Overrides Sub OnColumnClick(ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        MyBase.OnColumnClick(e)

        If Me.EvrovanAllowUsersToSortColumns Then
            ' Determine whether the ListViewItemSorter property has been initialized.
            If Me.ListViewItemSorter Is Nothing Then
                ' Create a new instance of the ListViewItemSorter.
                Me.ListViewItemSorter = New ListViewSorter()
            End If

            ' Verify the type of the ListViewItemSorter attached to the ListView.
            If TypeOf (Me.ListViewItemSorter) Is ListViewSorter Then
                Dim myListViewSorter As ListViewSorter = DirectCast(Me.ListViewItemSorter, ListViewSorter)
                ' A second click on the same column flips the direction; a click on a new column
                ' always starts with Descending.
                If myListViewSorter.LastSort = e.Column Then
                    ' Reverse the current sort order for this column.
                    If Me.Sorting = SortOrder.Ascending Then
                        Me.Sorting = SortOrder.Descending
                    Else
                        Me.Sorting = SortOrder.Ascending
                    End If
                Else
                    ' Example: after sorting by name, clicking the date column sets Descending,
                    ' and ByColumn becomes that column's index.
                    Me.Sorting = SortOrder.Descending
                End If

                ' Set the sort column to the current column
                myListViewSorter.ByColumn = e.Column

                ' Perform the sort with these new sort options.
                Me.Sort()

                ' The saved "column|order" text is what LoadDirectory reads back and restores.
                If Me.EvrovanSaveColumnSort Then
                    ' Sortierung speichern
                    RegistryStr.SaveSetting(RegistrySection.Section_Application, Me.EvrovanRegistryKey & "_ColumnSort", myListViewSorter.ByColumn & "|" & Me.Sorting)
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' The menu is built anew on each right click, and only when EvrovanRightClickMenueVisible
        ' is set.
        If Me.EvrovanRightClickMenueVisible Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ' bei Rechtsklick im Kontext 
                Dim myPopUp As New PopUpCore(DirectCast(Me, Control))
                myPopUp.AddItem("Datei hinzufügen", "Plus", AddressOf popUp_Anlegen_Click)
                myPopUp.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click)
                myPopUp.AddItem("Einfügen", AddressOf popUp_Einfügen_Click)
                myPopUp.AddItem("Umbenennen", AddressOf popUp_Umbenennen_Click)

                myPopUp.Show()
            End If
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)

        If e.Control AndAlso e.KeyCode = Keys.V Then
            ' Strg+V
            Call DateiEinfügen()
        End If

    End Sub

    ' Columns => UI anpassen
    Public Sub RefreshColumnsWidth()
        For Each columnHeader As ColumnHeader In Me.Columns
            If Me.View = View.Details Then
                ' Width −1 sizes each column to its longest item text.
                columnHeader.Width = -1
            ElseIf Me.View = View.List Then
                ' List view has no visible headers, so a fixed width of 500 is used.
                columnHeader.Width = 500
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies a whole folder tree into the current folder under a name the user confirms. Batch
    ''' calls share one prompt series through m_FormStapelKey. Cancel or an empty name ends without
    ''' copying.
    ''' </summary>
    Public Sub OrdnerHinzufügen(ByVal nFolder As String, Optional ByVal nDateiStapel As Boolean = False)
        Dim myDir As New DirectoryInfo(nFolder)
        If myDir.Exists Then
            Dim myName As String = UtilDienst.GetFileName(nFolder)
            Dim myNewName As IEvrovanEingabeBoxCoreResult

            ' In a batch, the prompt is grouped with the other prompts of the same drop or paste.
            If nDateiStapel Then
                myNewName = EvrovanEingabeBoxStapelCore.Show_ResultDetailed(m_FormStapelKey, "Ordnername", "Bitte Ordnername eingeben", myName)
            Else
                myNewName = EvrovanEingabeBoxCore.Show_ResultDetailed("Ordnername", "Bitte Ordnername eingeben", myName)
                ' A single call starts a new added-files list at once, before the copy.
                Me.EvrovanLastAddedFiles.Clear()
            End If

            myName = myNewName.ResultText
            ' ResultText is read before the Cancel check, but it is only used when the dialog was
            ' not cancelled.
            If myNewName.DialogResult = DialogResult.Cancel Then Exit Sub

            If UtilString.IsStringLeer(myName) Then
                Exit Sub
            End If

            Try
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


                ' The root folder is created if it is missing. The copy target itself is built
                ' from CurrentDirectory.
                If Directory.Exists(Me.EvrovanDirectory) = False Then
                    Call Directory.CreateDirectory(Me.EvrovanDirectory)
                End If

                ' Every file copied by CopyAll is appended to EvrovanLastAddedFiles; no
                ' DateiHinzugefügt event is raised for folder copies.
                Call ResetEvrovanLastAddedFiles(nDateiStapel)

                ' Example: copying "D:\Quelle" with the name "Neu" while CurrentDirectory is
                ' "C:\Ablage\" creates "C:\Ablage\Neu".
                Call CopyAll(nFolder, Me.CurrentDirectory & myName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try

            ' Skipped when the copy failed, because the Catch block leaves the method first.
            Call ReLoadCurrentDirectory()
        End If
    End Sub

    ''' <summary>
    ''' Called with Nothing, so the user is asked to pick a file.
    ''' </summary>
    Public Sub DateiHinzufügen(Optional ByVal nDateiStapel As Boolean = False)
        Call DateiHinzufügen(Nothing, nDateiStapel)
    End Sub

    ''' <summary>
    ''' Copies one file into the current folder under a name the user confirms, keeping the original
    ''' extension. It records the copy in EvrovanLastAddedFiles and raises DateiHinzugefügt. With
    ''' nFile set to Nothing, a file dialog is shown first.
    ''' </summary>
    Public Sub DateiHinzufügen(ByVal nFile As String, Optional ByVal nDateiStapel As Boolean = False)
        ' The file dialog opens in the folder remembered from the last pick, or in the program's
        ' local path when none is stored.
        Dim myOldFile As String = RegistryStr.GetSetting(RegistrySection.Section_Application, Me.EvrovanRegistryKey & "_LastSelectFilePath", FormsCoreApp.ProgPfad.LokalerPfad)

        Dim myFile As String
        If nFile Is Nothing Then
            myFile = UtilDienst.SelectFile("", myOldFile)
        Else
            myFile = nFile
        End If

        ' An empty result, for example from a cancelled file dialog, ends the method without
        ' changes.
        If UtilString.IsStringLeer(myFile) Then Exit Sub

        ' Pfad der gewählten Datei merken
        RegistryStr.SaveSetting(RegistrySection.Section_Application, Me.EvrovanRegistryKey & "_LastSelectFilePath", UtilDienst.GetPathName(myFile))

        Dim myFileInfo As FileInfo = New FileInfo(myFile)
        Dim myName As String = UtilString.NZ(myFileInfo.Name)

        ' Only the base name is offered for editing. For example, "Bericht.pdf" has extension
        ' ".pdf" and is shown as "Bericht".
        If myName.Length > 0 AndAlso myFileInfo.Extension.Length > 0 Then
            myName = UtilString.Left(myName, myName.Length - myFileInfo.Extension.Length)
        End If

        Dim myNewName As IEvrovanEingabeBoxCoreResult

        If nDateiStapel Then
            myNewName = EvrovanEingabeBoxStapelCore.Show_ResultDetailed(m_FormStapelKey, "Dateiname", "Bitte Dateiname eingeben", myName)
        Else
            myNewName = EvrovanEingabeBoxCore.Show_ResultDetailed("Dateiname", "Bitte Dateiname eingeben", myName)
        End If

        myName = myNewName.ResultText
        ' Cancelling the name dialog leaves everything unchanged, including the folder remembered
        ' above.
        If myNewName.DialogResult = DialogResult.Cancel Then Exit Sub

        If UtilString.IsStringLeer(myName) Then
            Exit Sub
        End If
        ' Aus Dateiname: Sonderzeichen entfernen und Länge auf 50 Zeichen kürzen
        myName = UtilString.MakeValidFileName(myName)
        ' The original extension is added back after cleaning, so the user cannot change the file
        ' type through this dialog.
        myName = myName & UtilString.NZ(myFileInfo.Extension)

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            If Directory.Exists(Me.EvrovanDirectory) = False Then
                Call Directory.CreateDirectory(Me.EvrovanDirectory)
            End If

            ' CurrentDirectory must end with a backslash, because the name is appended directly.
            Dim myNewFile As String = Me.CurrentDirectory & myName
            If File.Exists(myNewFile) Then
                If EvrovanMsgBoxCore.Show("Die Zieldatei '" & myNewFile & "' existiert bereits." & vbNewLine & "Soll die Datei überschrieben werden?", EvrovanMsgBoxCoreStyle.ButtonYesNo, "Überschreiben", "Abbrechen", "Frage") = EvrovanMsgBoxCoreResult.EvrovanYes Then
                    File.Copy(myFile, myNewFile, True)
                Else
                    ' Declining to overwrite ends the method without a reload and without
                    ' recording the file.
                    Exit Sub
                End If
            Else
                File.Copy(myFile, myNewFile, True)
            End If

            ' The added-files list is reset only after a successful copy, so a failed or declined
            ' copy keeps the previous batch's entries.
            Call ResetEvrovanLastAddedFiles(nDateiStapel)

            Dim myEvrovanFile As New EvrovanDirectoryFile(myName, Me.CurrentDirectory, Me.CurrentDirectory & myName)
            Me.EvrovanLastAddedFiles.Add(myEvrovanFile)
            ' Handlers see the new file before ReLoadCurrentDirectory shows it in the list.
            RaiseEvent DateiHinzugefügt(myEvrovanFile)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

        Call ReLoadCurrentDirectory()
    End Sub

    ''' <summary>
    ''' Saves each mail selected in the active Outlook explorer as a .msg file in the root folder.
    ''' Each file's dates are set to the mail's sent or received time. Items that are not mails, and
    ''' mails whose name prompt is cancelled or left empty, are skipped.
    ''' </summary>
    Private Sub DateiHinzufügenOutlook()
        ' A new Outlook object is created on every call; if that fails, the field is Nothing and
        ' the method does nothing.
        Call CreateOutlookObject()
        If Not m_OutlookObj Is Nothing Then
            ' Outlook selections are indexed from 1, hence the loop bounds.
            Dim intSelectedCount As Integer = m_OutlookObj.ActiveExplorer.Selection.Count()
            For i As Integer = 1 To intSelectedCount
                ' TryCast leaves Nothing for meetings, contacts and other non-mail items, and
                ' these are skipped.
                Dim myItemObj As Outlook.MailItem = TryCast(m_OutlookObj.ActiveExplorer().Selection(i), Outlook.MailItem)
                If myItemObj Is Nothing = False Then
                    Dim myName As String = CheckFileName(myItemObj.Subject)
                    Dim myNewName As Quatero.Basis.FormsCore.EvrovanEingabeBoxCore.EvrovanEingabeBoxCoreResult
                    myNewName = Quatero.Basis.FormsCore.EvrovanEingabeBoxCore.Show_ResultDetailed("Dateiname", "Bitte Dateiname eingeben", myName)
                    myName = myNewName.ResultText
                    If myNewName.DialogResult = DialogResult.Cancel Then Continue For
                    If UtilString.IsStringLeer(myName) Then
                        Continue For
                    End If
                    ' Aus Dateiname: Sonderzeichen entfernen und Länge auf 50 Zeichen kürzen
                    myName = Quatero.Basis.Datentypen.UtilString.MakeValidFileName(myName)
                    ' Mails are always stored in the .msg format, so the extension is fixed.
                    myName = myName & ".msg"

                    If Directory.Exists(Me.EvrovanDirectory) = False Then
                        Call Directory.CreateDirectory(Me.EvrovanDirectory)
                    End If

                    ' Mails go to EvrovanDirectory, the root folder, not to CurrentDirectory. They
                    ' are also not added to EvrovanLastAddedFiles.
                    Dim myNewFile As String = Me.EvrovanDirectory & myName
                    If File.Exists(myNewFile) Then
                        If EvrovanMsgBoxCore.Show("Die Zieldatei '" & myNewFile & "' existiert bereits." & vbNewLine & "Soll die Datei überschrieben werden?", EvrovanMsgBoxCoreStyle.ButtonYesNo, "Überschreiben", "Abbrechen", "Frage") <> EvrovanMsgBoxCoreResult.EvrovanYes Then
                            ' Declining to overwrite stops the whole loop, so later selected mails
                            ' are not saved and the list is not reloaded.
                            Exit Sub
                        End If
                    End If
                    ' olMSG writes the mail in Outlook's own message format.
                    myItemObj.SaveAs(myNewFile, Outlook.OlSaveAsType.olMSG)
                    Try
                        ' Datum des Erstellens und der letzten Änderung ändern
                        Dim datum As Date
                        ' Sent mails take their send time and others take their receive time. The
                        ' file then sorts by the mail date rather than the save date.
                        If myItemObj.Sent = True Then
                            datum = myItemObj.SentOn
                        Else
                            datum = myItemObj.ReceivedTime
                        End If
                        File.SetCreationTime(myNewFile, datum)
                        File.SetLastWriteTime(myNewFile, datum)
                    Catch exc As System.Exception
                        MsgBox(exc.Message, MsgBoxStyle.Critical)
                    End Try
                End If
            Next i

            ' Reached after all selected items have been handled, unless an overwrite was
            ' declined.
            Call ReLoadCurrentDirectory()
        End If
    End Sub

    ''' <summary>
    ''' Pastes the files and folders from the clipboard's file list with the same batch handling as
    ''' a drop. Nothing is pasted while EvrovanDirectory is Nothing.
    ''' </summary>
    Public Sub DateiEinfügen()
        Dim uris As System.Collections.Specialized.StringCollection = Clipboard.GetFileDropList()
        If uris IsNot Nothing Then
            ' A new batch key groups all name prompts of this paste.
            m_FormStapelKey = EvrovanEingabeBoxStapelCore.CreateFormKey(Me.FindForm())
            For Each fileuri As String In uris
                If fileuri Is Nothing Then
                    Continue For
                End If
                If Not Me.EvrovanDirectory Is Nothing Then
                    If File.Exists(fileuri) Then
                        Call DateiHinzufügen(fileuri, True)
                    ElseIf Directory.Exists(fileuri) Then
                        Call OrdnerHinzufügen(fileuri, True)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the first selected entry after confirmation. Folders are deleted together with
    ''' their contents.
    ''' </summary>
    Public Sub DateiEntfernen()
        If Me.SelectedItems.Count > 0 Then
            ' The path comes from the hidden FullName sub-item, so the visible name column does
            ' not affect which entry is deleted.
            Dim myPath As String = UtilString.NZ(Me.SelectedItems(0).SubItems("FullName").Text)
            Dim myName As String = GetFileName(myPath)

            ' The dialog gets the registry key and extra captions along with the question and
            ' button labels.
            If (EvrovanMsgBoxCore.Show("Auswahl '" & myName & "' wirklich entfernen?",
                EvrovanMsgBoxCoreStyle.ButtonYesNo, "Entfernen", "Nicht entfernen",
                Me.EvrovanRegistryKey, "Entfernen", "Datei entfernen") = EvrovanMsgBoxCoreResult.EvrovanYes) Then
                If File.Exists(myPath) Then
                    Try
                        File.Delete(myPath)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                        Exit Sub
                    End Try
                    Call ReLoadCurrentDirectory()
                ElseIf Directory.Exists(myPath) Then
                    Try
                        ' The True argument deletes the folder recursively, including all files
                        ' and subfolders.
                        Directory.Delete(myPath, True)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
                        Exit Sub
                    End Try
                    Call ReLoadCurrentDirectory()
                Else
                    MsgBox("Datei/Ordner existiert nicht!", MsgBoxStyle.Exclamation, "Achtung")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renames the first selected entry after asking for a new base name. The old extension is kept
    ''' and the entry stays in the same folder.
    ''' </summary>
    Public Sub DateiUmbenennen()
        If Me.SelectedItems.Count > 0 Then
            Dim myPath As String = UtilString.NZ(Me.SelectedItems(0).SubItems("FullName").Text)
            Dim myFileInfo As FileInfo = New FileInfo(myPath)
            Dim myName As String = UtilString.NZ(myFileInfo.Name)

            ' The extension is split off the same way as in DateiHinzufügen, so only the base name
            ' is editable.
            If myName.Length > 0 AndAlso myFileInfo.Extension.Length > 0 Then
                myName = UtilString.Left(myName, myName.Length - myFileInfo.Extension.Length)
            End If

            Dim myNewName As Quatero.Basis.FormsCore.EvrovanEingabeBoxCore.EvrovanEingabeBoxCoreResult
            myNewName = Quatero.Basis.FormsCore.EvrovanEingabeBoxCore.Show_ResultDetailed("Dateiname", "Bitte Dateiname eingeben", myName)
            myName = myNewName.ResultText
            If myNewName.DialogResult = DialogResult.Cancel Then Exit Sub

            If UtilString.IsStringLeer(myName) Then
                Exit Sub
            End If
            ' Aus Dateiname: Sonderzeichen entfernen und Länge auf 50 Zeichen kürzen
            myName = UtilString.MakeValidFileName(myName)
            myName = myName & UtilString.NZ(myFileInfo.Extension)

            ' Example: "C:\Ablage\Bericht.pdf" renamed to "Neu" becomes "C:\Ablage\Neu.pdf".
            Dim myNewPath = GetPathName(myFileInfo.FullName) & "\" & myName
            FileSystem.Rename(myPath, myNewPath)

            ' The list is not reloaded here. The view only updates through
            ' EvrovanCallbackAnsichtAktualisieren, when a caller has set it.
            Call Me.AnsichtAktualisieren()
        End If
    End Sub

#Region "Callback"
    ''' <summary>
    ''' Does nothing when no callback has been set.
    ''' </summary>
    Private Sub AnsichtAktualisieren()
        If Me.EvrovanCallbackAnsichtAktualisieren Is Nothing = False Then
            m_EvrovanCallbackAnsichtAktualisieren.Invoke()
        End If
    End Sub
#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Recursively copies a folder tree. Existing files are overwritten, and each copied file is
    ''' appended to EvrovanLastAddedFiles. The destination folder is created inside the file loop,
    ''' so it only comes into existence when the source folder holds at least one file.
    ''' </summary>
    Private Sub CopyAll(ByVal srcDir As String, ByVal destDir As String)
        ' The full path makes the destination absolute, so the Path.Combine calls below give the
        ' same folder whatever the current working directory is.
        destDir = Path.GetFullPath(destDir)

        ' Now Create all the files in the directory 
        For Each srcFile As String In Directory.GetFiles(srcDir)
            Dim name As String = Path.GetFileName(srcFile)
            ' Creation is checked for each file, but only the first file of each folder actually
            ' creates the folder.
            If Directory.Exists(destDir) = False Then
                Call Directory.CreateDirectory(destDir)
            End If
            Dim dest As String = Path.Combine(destDir, name)
            Call File.Copy(Path.Combine(srcDir, name), dest, True) ' true overwrites existing files 
            ' The file name is recorded together with its folder and full target path.
            Me.EvrovanLastAddedFiles.Add(New EvrovanDirectoryFile(name, destDir, dest))
        Next

        ' Now call CopyAll on all the directoy in the directory 
        ' recursing down until all directories are complete 
        For Each subdir As String In Directory.GetDirectories(srcDir)
            ' tmpDir is absolute, so Path.Combine(destDir, tmpDir) on the next line returns tmpDir
            ' itself. For example, "C:\Ablage\Neu" with the subfolder "Bilder" gives
            ' "C:\Ablage\Neu\Bilder".
            Dim tmpDir As String = Path.GetFullPath(Path.Combine(destDir, Path.GetFileName(subdir)))

            Call CopyAll(subdir, Path.Combine(destDir, tmpDir))
        Next
    End Sub

    ''' <summary>
    ''' Any COM failure while starting Outlook is turned into Nothing, which callers check before
    ''' use.
    ''' </summary>
    Private Sub CreateOutlookObject()
        Try
            ' Outlook vor Verwendung öffnen
            m_OutlookObj = New Outlook.Application
        Catch ex As Exception
            m_OutlookObj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether a new add starts a fresh EvrovanLastAddedFiles list. A single add always
    ''' clears it. A batched add clears it only for the first add of a new batch key, so all files
    ''' of one drop or paste stay together.
    ''' </summary>
    Private Sub ResetEvrovanLastAddedFiles(Stapel As Boolean)
        If Stapel Then
            ' Example: after a drop with key K1 the first add clears the list and stores K1. The
            ' later adds of that drop keep appending, and a paste with a new key K2 clears again.
            If m_FormStapelKey <> m_LastFormStapelKey Then
                m_LastFormStapelKey = m_FormStapelKey
                Me.EvrovanLastAddedFiles.Clear()
            End If
        Else
            Me.EvrovanLastAddedFiles.Clear()
        End If
    End Sub
#End Region

#Region "PopUp"
    Protected Sub popUp_Anlegen_Click(sender As Object, e As EventArgs)
        Call DateiHinzufügen(False)
    End Sub

    Protected Sub popUp_Löschen_Click(sender As Object, e As EventArgs)
        Call DateiEntfernen()
    End Sub

    Protected Sub popUp_Einfügen_Click(sender As Object, e As EventArgs)
        Call DateiEinfügen()
    End Sub

    Protected Sub popUp_Umbenennen_Click(sender As Object, e As EventArgs)
        Call DateiUmbenennen()
    End Sub
#End Region

#Region "Public Property"
    ''' <summary>
    ''' Root folder of the view: FolderHigher does not go above it, Outlook mails are saved in it,
    ''' and drops and pastes are ignored while it is Nothing.
    ''' </summary>
    Public Property EvrovanDirectory As String

    ''' <summary>
    ''' The folder currently listed; navigation, reloads and file additions all read it.
    ''' </summary>
    Public Property CurrentDirectory As String
        Get
            Return m_CurrentDirectory
        End Get
        Set(ByVal value As String)
            m_CurrentDirectory = value
            ' The event carries the new value even when it equals the old one.
            RaiseEvent CurrentDirectoryChanged(m_CurrentDirectory)
        End Set
    End Property

    ''' <summary>
    ''' Prefix for registry values such as "_ColumnSort" and "_LastSelectFilePath".
    ''' </summary>
    Public Property EvrovanRegistryKey As String
    Public Property EvrovanSaveColumnSort As Boolean = False
    Public Property EvrovanAllowUsersToSortColumns As Boolean = False
    ''' <summary>
    ''' Keyed by header text; LoadDirectory replaces its content with the four standard columns.
    ''' </summary>
    Public Property EvrovanColumnFormats As New EvrovanDirectoryListViewColumnFormatCollection
    Public Property EvrovanRightClickMenueVisible As Boolean = False
    ''' <summary>
    ''' Files added by the latest single add or by the latest batch, reset according to
    ''' ResetEvrovanLastAddedFiles.
    ''' </summary>
    Public Property EvrovanLastAddedFiles As New List(Of EvrovanDirectoryFile)

    ''' <summary>
    ''' Host-supplied refresh routine, run after a rename; it stays unset unless a caller assigns
    ''' it.
    ''' </summary>
    Public Property EvrovanCallbackAnsichtAktualisieren As DelAnsichtAktualisieren
        Get
            Return m_EvrovanCallbackAnsichtAktualisieren
        End Get
        Set(ByVal value As DelAnsichtAktualisieren)
            m_EvrovanCallbackAnsichtAktualisieren = value
        End Set
    End Property

    ''' <summary>
    ''' Describes one added file: its name, its folder, and its full path built from the two.
    ''' </summary>
    Public Class EvrovanDirectoryFile
        Public Sub New(nFileName As String, nPath As String, nPathAndFile As String)
            Me.FileName = nFileName
            Me.Path = nPath
            Me.PathAndFile = nPathAndFile
        End Sub
        Public Property FileName As String
        Public Property Path As String
        Public Property PathAndFile As String
    End Class
#End Region
End Class
