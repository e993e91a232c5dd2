' Wraps one file-link record of a small-parts position, held in a typed data row, as an entity
' that UI bindings can observe. Each data property reads and writes the row, or private fields
' when no row is attached or TempMode is set, and raises PropertyChanged after every write. The
' read-only file properties describe the linked file on disk. They all hinge on FileExists, which
' checks the resolved path once on a background thread and caches the result. Assigning ParentPos
' or Row copies the parent's KopfNummer and Zähler into a row whose KopfNummer is still empty, so
' the constructor sets the row before the parent.
Option Compare Text
Imports System.ComponentModel
Imports System.Threading
Imports System.IO
Imports Quatero.Basis

<Serializable()> _
Public Class clsKT_Positionen_DateilinksEntity
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Cached file-existence state: -1 not yet checked, -2 check running, 0 missing, 1 present.
    ''' Only FileExists and its background thread change it.
    ''' </summary>
    Private intFileExist As Integer = -1
    ''' <summary>
    ''' Created lazily by the FileInfo property once the file is known to exist, then kept for the
    ''' lifetime of the object.
    ''' </summary>
    Private objFileInfo As FileInfo
    Private objParentPos As clsKleinteilElementeEntity

    ''' <summary>
    ''' Backing data row; when it is Nothing, every data property falls back to its private field.
    ''' </summary>
    Private objRow As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksRow
    ''' <summary>
    ''' Raises change notifications for the file-derived properties so that bindings read them
    ''' again.
    ''' </summary>
    Private Sub OnFilenameChanged()
        PropertyChanged("FileLen")
        PropertyChanged("FileDateTime")
        PropertyChanged("FileExists")
        PropertyChanged("FileNotExists")
    End Sub
    ''' <summary>
    ''' Inverse of FileExists, so reading it can also start the background check.
    ''' </summary>
    Public ReadOnly Property FileNotExists As Boolean
        Get
            Return Not FileExists() ' ...nicht statisch?
        End Get

    End Property
    ''' <summary>
    ''' Returns False on the first read and starts a thread that resolves the file name through
    ''' App.ProgPfad.GetDateinameAllgemein and checks it. Once the thread stores 0 or 1, it raises
    ''' PropertyChanged("FileExists") so bindings read the value again. Reads while the check is
    ''' running (state -2) also return False and do not start a second thread.
    ''' </summary>
    Public ReadOnly Property FileExists As Boolean
        Get
            If intFileExist < 0 Then
                If intFileExist = -1 Then
                    intFileExist = -2
                    Dim thrdFileExists As New Thread(Sub()
                                                         If File.Exists(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname)) Then
                                                             intFileExist = 1
                                                         Else
                                                             intFileExist = 0
                                                         End If
                                                         PropertyChanged("FileExists")
                                                     End Sub)
                    ' As a background thread it does not keep the process alive on exit, and at
                    ' the lowest priority it competes as little as possible with other threads.
                    thrdFileExists.Priority = ThreadPriority.Lowest
                    thrdFileExists.IsBackground = True
                    thrdFileExists.Start()
                End If
                Return intFileExist = 1
            Else
                Return intFileExist = 1
            End If
        End Get
    End Property


    ''' <summary>
    ''' Length in bytes of the resolved file. It is 0 while FileExists is False, which includes the
    ''' time before the background check has finished.
    ''' </summary>
    Public ReadOnly Property FileLen As Long
        Get
            If FileExists Then
                Return FileSystem.FileLen(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname))
            Else
                Return 0
            End If

        End Get
    End Property
    ''' <summary>
    ''' Last-write time through the VB FileSystem module; DateTime.MinValue is returned for a
    ''' missing or not yet checked file.
    ''' </summary>
    Public ReadOnly Property FileDateTime As DateTime
        Get
            If FileExists Then
                Return FileSystem.FileDateTime(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname))
            Else
                Return DateTime.MinValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' Falls back to the fixed date 31 Dec 1899 rather than the DateTime.MinValue used by
    ''' FileDateTime, so callers must test for two different no-file values.
    ''' </summary>
    Public ReadOnly Property CreationTime As DateTime
        Get
            Dim tResult As DateTime
            If FileExists Then
                tResult = FileInfo.CreationTime
            Else
                tResult = New DateTime(1899, 12, 31, 0, 0, 0)
            End If
            Return tResult
        End Get
    End Property
    Public ReadOnly Property LastAccessTime As DateTime
        Get
            Dim tResult As DateTime
            If FileExists Then
                tResult = FileInfo.LastAccessTime
            Else
                tResult = New DateTime(1899, 12, 31, 0, 0, 0)
            End If
            Return tResult
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing until FileExists reports True; from then on the same cached FileInfo
    ''' instance is returned on every read.
    ''' </summary>
    Public ReadOnly Property FileInfo As FileInfo
        Get
            If FileExists AndAlso objFileInfo Is Nothing Then
                objFileInfo = New FileInfo(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname))
            End If
            Return objFileInfo
        End Get
    End Property

    ''' <summary>
    ''' Setting a parent stamps its KopfNummer and Zähler into the row, but only while the row's
    ''' KopfNummer is empty, so a row that already has keys keeps them. In VB a Nothing string also
    ''' equals "".
    ''' </summary>
    Public Property ParentPos As clsKleinteilElementeEntity
        Get
            Return objParentPos
        End Get
        Set(ByVal value As clsKleinteilElementeEntity)
            objParentPos = value
            If Not objParentPos Is Nothing Then
                If Not objRow Is Nothing Then
                    If objRow.KopfNummer = "" Then
                        objRow.KopfNummer = objParentPos.KopfNummer
                        objRow.Zähler = objParentPos.Zähler
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Replacing the row runs the ParentPos logic again, so a fresh row with an empty KopfNummer
    ''' receives the parent's keys.
    ''' </summary>
    Public Property Row As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksRow
        Get
            Return objRow
        End Get
        Set(ByVal value As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksRow)
            objRow = value
            If Not ParentPos Is Nothing Then
                ' Assigning the property to itself runs its setter again, which stamps the
                ' parent's keys into the new row.
                ParentPos = ParentPos
            End If
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' When True, all data properties use the private fields even if a row is attached, so edits
    ''' can be staged without touching the row.
    ''' </summary>
    Public Property TempMode As Boolean

    ''' <summary>
    ''' Reads Src's private fields directly, meaning Src's staged values regardless of its TempMode
    ''' or row. It writes them through this object's properties, so they land in the row unless this
    ''' object is in TempMode, and each setter raises its own notification.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsKT_Positionen_DateilinksEntity)
        ID = Src.intID
        KopfNummer = Src.strKopfNummer
        Status = Src.intStatus
        SonstKey = Src.strSonstKey
        LfdNummer = Src.intLfdNummer
        BildTyp = Src.intBildTyp
        DateitypID = Src.intDateitypID
        Reihenfolge = Src.intReihenfolge
        Dateiname = Src.strDateiname
        Drucken = Src.blnDrucken
        Zähler = Src.intZähler
    End Sub
    ''' <summary>
    ''' Works in the opposite direction: reads Src through its properties (row or fields, depending
    ''' on Src's mode) and writes straight into this object's private fields without notifications.
    ''' Calling it with the object itself while TempMode is off copies the row values into the
    ''' fields.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsKT_Positionen_DateilinksEntity)
        intID = Src.ID
        strKopfNummer = Src.KopfNummer
        intStatus = Src.Status
        strSonstKey = Src.SonstKey
        intLfdNummer = Src.LfdNummer
        intBildTyp = Src.BildTyp
        intDateitypID = Src.DateitypID
        intReihenfolge = Src.Reihenfolge
        strDateiname = Src.Dateiname
        blnDrucken = Src.Drucken
        intZähler = Src.Zähler
    End Sub
    ''' <summary>
    ''' Property-to-property copy in which both sides follow their own TempMode and row, and each
    ''' assignment raises PropertyChanged.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsKT_Positionen_DateilinksEntity)
        ID = Src.ID
        KopfNummer = Src.KopfNummer
        Status = Src.Status
        SonstKey = Src.SonstKey
        LfdNummer = Src.LfdNummer
        BildTyp = Src.BildTyp
        DateitypID = Src.DateitypID
        Reihenfolge = Src.Reihenfolge
        Dateiname = Src.Dateiname
        Drucken = Src.Drucken
        Zähler = Src.Zähler
    End Sub
    ''' <summary>
    ''' Private event that implements INotifyPropertyChanged.PropertyChanged. Listeners subscribe
    ''' through the interface, and it is raised only by the PropertyChanged method below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public, so code outside the class can raise a notification for any property name.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    Private intID As Integer
    Private strKopfNummer As String
    Private intStatus As Integer
    Private strSonstKey As String
    Private intLfdNummer As Integer
    Private intBildTyp As Integer
    Private intDateitypID As Integer
    Private intReihenfolge As Integer
    Private strDateiname As String

    ''' <summary>
    ''' Pattern shared by all data properties below: the row is used only when it exists and
    ''' TempMode is False, and the setter notifies under the property's own name in both cases.
    ''' </summary>
    Public Property ID As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intID
            Else
                Return objRow.ID
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intID = value
            Else
                objRow.ID = value
            End If
            PropertyChanged("ID")
        End Set
    End Property
    Public Property KopfNummer As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strKopfNummer
            Else
                Return objRow.KopfNummer
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strKopfNummer = value
            Else
                objRow.KopfNummer = value
            End If
            PropertyChanged("KopfNummer")
        End Set
    End Property
    Public Property Status As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intStatus
            Else
                Return objRow.Status
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intStatus = value
            Else
                objRow.Status = value
            End If
            PropertyChanged("Status")
        End Set
    End Property
    Public Property SonstKey As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strSonstKey
            Else
                Return objRow.SonstKey
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strSonstKey = value
            Else
                objRow.SonstKey = value
            End If
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public Property LfdNummer As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intLfdNummer
            Else
                Return objRow.LfdNummer
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intLfdNummer = value
            Else
                objRow.LfdNummer = value
            End If
            PropertyChanged("LfdNummer")
        End Set
    End Property
    Public Property BildTyp As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intBildTyp
            Else
                Return objRow.BildTyp
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intBildTyp = value
            Else
                objRow.BildTyp = value
            End If
            PropertyChanged("BildTyp")
        End Set
    End Property
    Public Property DateitypID As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intDateitypID
            Else
                Return objRow.DateitypID
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intDateitypID = value
            Else
                objRow.DateitypID = value
            End If
            PropertyChanged("DateitypID")
        End Set
    End Property
    Public Property Reihenfolge As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intReihenfolge
            Else
                Return objRow.Reihenfolge
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intReihenfolge = value
            Else
                objRow.Reihenfolge = value
            End If
            PropertyChanged("Reihenfolge")
        End Set
    End Property
    Public Property Dateiname As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strDateiname
            Else
                Return objRow.Dateiname
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then
                strDateiname = value
            Else
                objRow.Dateiname = value
            End If
            PropertyChanged("Dateiname")
        End Set
    End Property

    Private blnDrucken As Boolean
    Public Property Drucken As Boolean
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return blnDrucken
            Else
                Return objRow.Drucken
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse TempMode Then
                blnDrucken = value
            Else
                objRow.Drucken = value
            End If
            PropertyChanged("Drucken")
        End Set
    End Property


    Private intZähler As Integer
    Public Property Zähler As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return intZähler
            Else
                Return objRow.Zähler
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then
                intZähler = value
            Else
                objRow.Zähler = value
            End If
            PropertyChanged("Zähler")
        End Set
    End Property
    ''' <summary>
    ''' Order matters: objRow is set first so that the ParentPos setter can stamp the parent's
    ''' KopfNummer and Zähler into it.
    ''' </summary>
    Public Sub New(ByVal AParentPos As clsKleinteilElementeEntity, ByVal R As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksRow)
        objRow = R
        ParentPos = AParentPos
    End Sub

End Class
