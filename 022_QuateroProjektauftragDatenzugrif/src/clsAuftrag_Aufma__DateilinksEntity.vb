' Wraps one file link of an order measurement sheet, backed either by a typed data row or, when no
' row is set or TempMode is on, by private fields. Every key property reads and writes through
' that switch and raises PropertyChanged, which is exposed as the INotifyPropertyChanged event.
' File facts such as existence, size, dates and Base64 content are derived on demand from
' Dateiname, resolved through App.ProgPfad.GetDateinameAllgemein. A snapshot stored into the
' fields by CopyToTemp can be written back through the properties by CopyFromTemp. XML export
' writes a Dateilink element only for files that exist.
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis

Imports System.ComponentModel
Imports System.IO
Imports Quatero.Basis.Datentypen

Public Class clsAuftrag_Aufmaß_DateilinksEntity
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Lists the exported properties with their defaults; Art is not used. The Dateiinhalt_Base64
    ''' entry carries the extra name ContentBase64, and reading that property loads the whole file
    ''' into memory.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)
        Dim C As New System.Collections.ObjectModel.Collection(Of Basis.Datentypen.clsXMLObjectPropertyConnector)

        C.Add(New clsXMLObjectPropertyConnector(Me, "AuftragNr", ""))
        C.Add(New clsXMLObjectPropertyConnector(Me, "BlattNr", ""))
        C.Add(New clsXMLObjectPropertyConnector(Me, "PosLfdZaehler", 0))
        C.Add(New clsXMLObjectPropertyConnector(Me, "LfdNr", 0))
        C.Add(New clsXMLObjectPropertyConnector(Me, "DateitypID", 0))
        C.Add(New clsXMLObjectPropertyConnector(Me, "Dateiname", ""))
        C.Add(New clsXMLObjectPropertyConnector(Me, "Drucken", False))
        C.Add(New clsXMLObjectPropertyConnector(Me, "Dateiinhalt_Base64", "ContentBase64", ""))

        Return C
    End Function
    Public Overrides Sub CopyTo(ByVal Ziel As System.Xml.XmlNode)
        ' A missing file leaves Ziel unchanged; otherwise a new Dateilink child receives the
        ' exported properties.
        If FileExists Then
            Dim Child As Xml.XmlNode

            Child = Ziel.OwnerDocument.CreateElement("Dateilink")
            Ziel.AppendChild(Child)
            clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition, Child)

        End If

    End Sub

    ''' <summary>
    ''' Reads the resolved file completely and returns it as Base64. On any read error it shows a
    ''' message box with the error text and returns an empty string, which is the same result an
    ''' empty file gives.
    ''' </summary>
    Public ReadOnly Property Dateiinhalt_Base64 As String

        Get
            Dim strFileName As String = App.ProgPfad.GetDateinameAllgemein(Dateiname)
            Dim bytContent() As Byte

            Try
                bytContent = System.IO.File.ReadAllBytes(strFileName)
                Return System.Convert.ToBase64String(bytContent)

            Catch ex As Exception
                MsgBox("Fehler: " & ex.Message)
            End Try

            Return ""
        End Get

    End Property

    ''' <summary>
    ''' Announces the properties derived from the file name, so bound views query them again after
    ''' Dateiname changes or a copy.
    ''' </summary>
    Private Sub OnFilenameChanged()

        PropertyChanged("FileLen")
        PropertyChanged("FileDateTime")
        PropertyChanged("FileExists")
        PropertyChanged("FileNotExists")

    End Sub

    Public ReadOnly Property FileNotExists As Boolean
        Get
            Return Not FileExists
        End Get
    End Property

    ''' <summary>
    ''' Asks the file system on every call without caching, so it reflects files created or removed
    ''' since the last read.
    ''' </summary>
    Public ReadOnly Property FileExists As Boolean
        Get
            Return System.IO.File.Exists(App.ProgPfad.GetDateinameAllgemein(Dateiname))
        End Get
    End Property

    ''' <summary>
    ''' Created on the first access at which the file exists and then kept; while the file has never
    ''' existed the property returns Nothing.
    ''' </summary>
    Private objFileInfo As FileInfo
    Public ReadOnly Property FileInfo As FileInfo
        Get
            If FileExists Then
                If objFileInfo Is Nothing Then
                    objFileInfo = New FileInfo(App.ProgPfad.GetDateinameAllgemein(Dateiname))
                End If
            End If
            Return objFileInfo
        End Get
    End Property

    ''' <summary>
    ''' When set and TempMode is off, all key properties read and write this row instead of the
    ''' private fields.
    ''' </summary>
    Private objRow As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksRow
    Property Row As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksRow
        Get
            Return objRow
        End Get
        Set(value As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksRow)
            objRow = value
        End Set
    End Property

    ''' <summary>
    ''' Marks the row deleted in its table; an entity without a row raises a NullReferenceException
    ''' here.
    ''' </summary>
    Public Overrides Sub Delete()
        objRow.Delete()
    End Sub

    ''' <summary>
    ''' When True, the key properties use the private fields even if a row is set, so edits can be
    ''' held apart from the row.
    ''' </summary>
    Public Property TempMode As Boolean

    ''' <summary>
    ''' Backing values used when there is no row or TempMode is on; CopyToTemp fills them directly,
    ''' bypassing the property setters.
    ''' </summary>
    Dim strAuftragNr As String
    Dim strBlattNr As String
    Dim intPosLfdZaehler As Integer
    Dim intLfdNr As Integer
    Dim intDateitypID As Short
    Dim strDateiname As String
    Dim blnDrucken As Boolean

    ''' <summary>
    ''' Takes the private fields of Src, not its properties, and passes them through this entity's
    ''' setters, so each value reaches the row or the fields according to this entity's own mode and
    ''' raises its notification; the Dateiname setter also refreshes the file properties.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsAuftrag_Aufmaß_DateilinksEntity)
        AuftragNr = Src.strAuftragNr
        BlattNr = Src.strBlattNr
        PosLfdZaehler = Src.intPosLfdZaehler
        LfdNr = Src.intLfdNr
        DateitypID = Src.intDateitypID
        Dateiname = Src.strDateiname
        Drucken = Src.blnDrucken
    End Sub

    ''' <summary>
    ''' Reads Src through its properties, so a row-backed Src contributes its row values, and stores
    ''' them in this entity's fields without per-property notifications; only the file-derived
    ''' properties are announced.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsAuftrag_Aufmaß_DateilinksEntity)
        strAuftragNr = Src.AuftragNr
        strBlattNr = Src.BlattNr
        intPosLfdZaehler = Src.PosLfdZaehler
        intLfdNr = Src.LfdNr
        intDateitypID = Src.DateitypID
        strDateiname = Src.Dateiname
        blnDrucken = Src.Drucken
        OnFilenameChanged()

    End Sub

    ''' <summary>
    ''' Goes through properties on both sides, so each side's own row or field mode applies; the
    ''' final OnFilenameChanged repeats notices the Dateiname setter already raised.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsAuftrag_Aufmaß_DateilinksEntity)

        AuftragNr = Src.AuftragNr
        BlattNr = Src.BlattNr
        PosLfdZaehler = Src.PosLfdZaehler
        LfdNr = Src.LfdNr
        DateitypID = Src.DateitypID
        Dateiname = Src.Dateiname
        Drucken = Src.Drucken
        OnFilenameChanged()

    End Sub

    ''' <summary>
    ''' Private event implementing INotifyPropertyChanged.PropertyChanged; bindings reach it through
    ''' the interface, and PropertyChanged below is the only place this class raises it.
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))

    End Sub

    Property AuftragNr() As String
        Get
            ' Same pattern in every key property: with no row or in TempMode the private field is
            ' used, otherwise the row column.
            If Row Is Nothing OrElse TempMode Then
                Return strAuftragNr
            End If
            Return Row.AuftragNr
        End Get
        Set(value As String)
            If Row Is Nothing OrElse TempMode Then
                strAuftragNr = value
            Else
                Row.AuftragNr = value
            End If
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Property BlattNr() As String
        Get
            If Row Is Nothing OrElse TempMode Then
                Return strBlattNr
            End If
            Return Row.BlattNr
        End Get
        Set(value As String)
            If Row Is Nothing OrElse TempMode Then
                strBlattNr = value
            Else
                Row.BlattNr = value
            End If
            PropertyChanged("BlattNr")
        End Set
    End Property
    Property PosLfdZaehler() As Integer
        Get
            If Row Is Nothing OrElse TempMode Then
                Return intPosLfdZaehler
            End If
            Return Row.PosLfdZaehler
        End Get
        Set(value As Integer)
            If Row Is Nothing OrElse TempMode Then
                intPosLfdZaehler = value
            Else
                Row.PosLfdZaehler = value
            End If
            PropertyChanged("PosLfdZaehler")
        End Set
    End Property
    Property LfdNr() As Integer
        Get
            If Row Is Nothing OrElse TempMode Then
                Return intLfdNr
            End If
            Return Row.LfdNr
        End Get
        Set(value As Integer)
            If Row Is Nothing OrElse TempMode Then
                intLfdNr = value
            Else
                ' The row column holds a Short, so values outside -32768 to 32767 make CShort
                ' raise an OverflowException, while the field path accepts any Integer.
                Row.LfdNr = CShort(value)
            End If
            PropertyChanged("LfdNr")
        End Set
    End Property
    Property DateitypID() As Short
        Get
            If Row Is Nothing OrElse TempMode Then
                Return intDateitypID
            End If
            Return Row.DateitypID
        End Get
        Set(value As Short)
            If Row Is Nothing OrElse TempMode Then
                intDateitypID = value
            Else
                Row.DateitypID = value
            End If
            PropertyChanged("DateitypID")
        End Set
    End Property
    Property Dateiname() As String
        Get
            If Row Is Nothing OrElse TempMode Then
                Return strDateiname
            End If
            Return Row.Dateiname
        End Get
        Set(value As String)
            If Row Is Nothing OrElse TempMode Then
                strDateiname = value
            Else
                Row.Dateiname = value
            End If
            PropertyChanged("Dateiname")
            ' A new name changes every file-derived property, so those are announced as well.
            OnFilenameChanged()
        End Set
    End Property
    Property Drucken() As Boolean
        Get
            If Row Is Nothing OrElse TempMode Then
                Return blnDrucken
            End If
            Return Row.Drucken
        End Get
        Set(value As Boolean)
            If Row Is Nothing OrElse TempMode Then
                blnDrucken = value
            Else
                Row.Drucken = value
            End If
            PropertyChanged("Drucken")
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when the file is missing, since Nothing converts to 0 for Long.
    ''' </summary>
    Public ReadOnly Property FileLen As Long
        Get
            If FileExists Then
                Return Microsoft.VisualBasic.FileSystem.FileLen(App.ProgPfad.GetDateinameAllgemein(Dateiname))
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns DateTime.MinValue when the file is missing, as Nothing converts to the default
    ''' DateTime.
    ''' </summary>
    Public ReadOnly Property FileDateTime As DateTime
        Get
            If FileExists Then
                Return Microsoft.VisualBasic.FileSystem.FileDateTime(App.ProgPfad.GetDateinameAllgemein(Dateiname))
            Else
                Return Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' Uses the cached FileInfo, which the FileExists check guarantees is set; a missing file gives
    ''' a fixed fallback date literal instead of MinValue.
    ''' </summary>
    Public ReadOnly Property CreationTime As DateTime
        Get

            If FileExists Then
                Return FileInfo.CreationTime
            Else
                Return #1/1/1900#
            End If

        End Get
    End Property
    Public ReadOnly Property LastAccessTime As DateTime
        Get
            If FileExists Then
                Return FileInfo.LastAccessTime
            Else
                Return #1/1/1900#
            End If

        End Get
    End Property

    ''' <summary>
    ''' Binds the entity to an existing row; the parameterless constructor leaves it field-backed
    ''' until Row is set.
    ''' </summary>
    Sub New(ByVal R As tblAuftrag_Aufmaß_Dateilinks.Auftrag_Aufmaß_DateilinksRow)
        Row = R
    End Sub
    Public Sub New()

    End Sub

End Class
