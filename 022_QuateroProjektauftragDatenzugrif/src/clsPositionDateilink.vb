' Represents one file link attached to an order position, backed by a typed row of the
' Auftrag_Positionen_DateiLinks table. Each data property routes to that row when it exists and
' passes ValidRow, and otherwise to private temp fields, so an object can be filled before it has
' a row. Rows come from three places: an existing row passed in, a record inserted directly
' through the adapter held by the parent position collection, or a row built later by
' CheckTempFelder. The file-related properties check the referenced file on a background thread
' and cache the result. XML export adds the file name and the file content as Base64 under an
' "Unterposition" element.
Imports System.Collections.ObjectModel
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.clsXMLObjectPropertyConnector

Public Class clsPositionDateilink
    Inherits clsBasePosition

    'Wenn der Status -2 ist, wird noch gecheckt, danach bekommt er 0 oder 1
    Private intFileExist As Integer = -1
#Region "File Handling"
    ''' <summary>
    ''' Funktion die bei Änderung des Dateinamens aufgerufen wird
    ''' </summary>
    Private Sub OnFilenameChanged()
        ' Raises change notifications for the four file-derived properties so bound views re-read
        ' them after Dateiname is set.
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
    Public ReadOnly Property FileExists As Boolean
        Get
            ' A value below zero means the result is not known yet. Only the first call (-1)
            ' starts a check, and it sets -2 at once so later calls do not start more threads.
            ' Every call returns False until the thread stores 0 or 1. For example, the first read
            ' returns False; the thread finds the file and stores 1; NotifyAllPropertiesChanged
            ' makes bound views read again, and they now get True. The stored value is then reused
            ' for the object's lifetime.
            If intFileExist < 0 Then
                If intFileExist = -1 Then
                    intFileExist = -2
                    Dim thrFileExist As New Threading.Thread(Sub()
                                                                ' The stored Dateiname is turned into the path to
                                                                ' test by App.ProgPfad.GetDateinameAllgemein;
                                                                ' FileLen, FileDateTime, FileInfo and
                                                                ' Dateiinhalt_Base64 resolve it the same way.
                                                                If File.Exists(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname)) Then
                                                                    intFileExist = 1
                                                                Else
                                                                    intFileExist = 0
                                                                End If
                                                                Me.NotifyAllPropertiesChanged()
                                                            End Sub)
                    ' Lowest priority keeps the check from competing with the UI. As a background
                    ' thread it does not keep the process alive on exit.
                    thrFileExist.Priority = Threading.ThreadPriority.Lowest
                    thrFileExist.IsBackground = True
                    thrFileExist.Start()
                End If
            End If

            Return intFileExist = 1
        End Get
    End Property
    Public ReadOnly Property FileLen As Long
        Get
            ' Returns 0 both when the file is missing and while the background check is still
            ' pending.
            If FileExists Then
                Return FileSystem.FileLen(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname))
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property FileDateTime As DateTime
        Get
            If FileExists Then
                Return FileSystem.FileDateTime(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname))
            Else
                ' Nothing converts to DateTime.MinValue here, whereas CreationTime and
                ' LastAccessTime use 1900-01-01 for the same case.
                Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property CreationTime As DateTime
        Get
            If FileExists Then
                Return FileInfo.CreationTime
            Else
                ' 1900-01-01 is returned when the file is missing or the check has not finished.
                Return New DateTime(1900, 1, 1)
            End If
        End Get
    End Property
    Public ReadOnly Property LastAccessTime As DateTime
        Get
            If FileExists Then
                Return FileInfo.LastAccessTime
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
    End Property

    Private objFileInfo As System.IO.FileInfo
    Public ReadOnly Property FileInfo As IO.FileInfo
        Get
            If FileExists Then
                ' The FileInfo is created once and then reused. Until FileExists reports True, the
                ' field stays Nothing and Nothing is returned.
                If objFileInfo Is Nothing Then
                    objFileInfo = New System.IO.FileInfo(App.ProgPfad.GetDateinameAllgemein(Me.Dateiname))
                End If
            End If
            Return objFileInfo
        End Get
    End Property
#End Region

    Private _ParentPositionCollection As clsPositionDateilinksCollection
    Public Property ParentPositionCollection As clsPositionDateilinksCollection
        Get
            Return _ParentPositionCollection
        End Get
        Set(value As clsPositionDateilinksCollection)
            _ParentPositionCollection = value
        End Set
    End Property
    Private _ParentPos As clsAuftragPosition
    Public Property ParentPos As clsAuftragPosition
        Get
            Return _ParentPos
        End Get
        Set(value As clsAuftragPosition)
            _ParentPos = value
        End Set
    End Property
    ''' <summary>
    ''' Turns an object filled only through temp fields into a real row, and does nothing if a row
    ''' already exists. It needs ParentPositionCollection and its ParentPos to be set.
    ''' </summary>
    Public Sub CheckTempFelder()
        If Me.objRow Is Nothing Then
            'Datenrow anlegen
            CreateDataRow()
            ' Once CreateDataRow has set objRow, the setters write into the row wherever ValidRow
            ' holds. Passing Me as both target and source therefore moves the buffered temp values
            ' into the row.
            WerteUebertragenVonTemp(Me, Me)
            ' The parent position's keys replace whatever key values the temp fields held. The row
            ' is added to the table only after these assignments.
            Me.AuftragNr = ParentPositionCollection.ParentPos.AuftragNr
            Me.Status = GetStatusFürUnterpos(ParentPositionCollection.ParentPos.AuftragStatus)
            Me.LfdZaehler = ParentPositionCollection.ParentPos.LfdZaehler
            Me.SonstKey = ParentPositionCollection.ParentPos.SonstKey
            ParentPositionCollection.DateilinksDataTable.Rows.Add(Me.objRow)
        End If
    End Sub

    Public Function CreateDataRow() As DataRow
        ' NewRow returns a detached row that is not in the table yet; CheckTempFelder adds it
        ' afterwards. Keys are copied only when a parent position is present.
        objRow = CType(ParentPositionCollection.DateilinksDataTable.NewRow, tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow)
        With TryCast(objRow, tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow)
            If ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.ParentPos IsNot Nothing Then
                .AuftragNr = ParentPositionCollection.ParentPos.AuftragNr
                .LfdZaehler = ParentPositionCollection.ParentPos.LfdZaehler
                .Status = GetStatusFürUnterpos(ParentPositionCollection.ParentPos.AuftragStatus)
            End If
        End With
        Return objRow
    End Function

    'TempFelder
    Private strAuftragNr As String
    ''' <summary>
    ''' These buffers back the properties while there is no usable row. Their defaults (0, 0, 0, "",
    ''' True) match the values the constructor inserts for a new database record.
    ''' </summary>
    Private intStatus As TypAuftragStatus
    Private strSonstKey As String
    Private intLfdZaehler As Integer
    Private intBildTyp As Integer = 0
    Private shtDateitypID As Short = 0
    Private shtReihenfolge As Short = 0
    Private strDateiname As String = ""
    Private blnDrucken As Boolean = True

    ''' <summary>
    ''' Reads each value of Quell through its property, from the row or the temp fields, and writes
    ''' it straight into Ziel's temp fields. Ziel thus holds a snapshot even if Ziel has its own
    ''' row.
    ''' </summary>
    Public Shared Sub WerteUebertragenAlsTemp(ByVal Ziel As clsPositionDateilink,
                                              ByVal Quell As clsPositionDateilink)
        With Ziel
            .strAuftragNr = Quell.AuftragNr
            .intStatus = Quell.Status
            .strSonstKey = Quell.SonstKey
            .intLfdZaehler = Quell.LfdZaehler
            .intBildTyp = Quell.BildTyp
            .shtDateitypID = Quell.DateitypID
            .shtReihenfolge = Quell.Reihenfolge
            .strDateiname = Quell.Dateiname
            .blnDrucken = Quell.Drucken
        End With
    End Sub

    ''' <summary>
    ''' The reverse of WerteUebertragenAlsTemp: reads Quell's temp fields and writes through Ziel's
    ''' setters, so the values land in Ziel's row if it has one. Status goes through
    ''' GetStatusFürUnterpos again.
    ''' </summary>
    Public Shared Sub WerteUebertragenVonTemp(ByVal Ziel As clsPositionDateilink,
                                              ByVal Quell As clsPositionDateilink)
        With Ziel
            .AuftragNr = Quell.strAuftragNr
            .Status = Quell.intStatus
            .SonstKey = Quell.strSonstKey
            .LfdZaehler = Quell.intLfdZaehler
            .BildTyp = Quell.intBildTyp
            .DateitypID = Quell.shtDateitypID
            .Reihenfolge = Quell.shtReihenfolge
            .Dateiname = Quell.strDateiname
            .Drucken = Quell.blnDrucken
        End With
    End Sub
    ''' <summary>
    ''' Copies only the content fields. The key fields (AuftragNr, Status, SonstKey, LfdZaehler) are
    ''' left alone, so the target stays tied to its own parent. A source of any other type is
    ''' ignored without an error.
    ''' </summary>
    Public Overrides Sub CopyFrom(Quell As clsBasePosition)
        Dim O As clsPositionDateilink = TryCast(Quell, clsPositionDateilink)
        If O IsNot Nothing Then
            Me.BildTyp = O.BildTyp
            Me.DateitypID = O.DateitypID
            Me.Reihenfolge = O.Reihenfolge
            Me.Dateiname = O.Dateiname
            Me.Drucken = O.Drucken
        End If
    End Sub

    'Properties
    Public Property AuftragNr As String
        Get
            ' Every data property below follows the same rule: use the row when objRow is set and
            ' ValidRow returns True, otherwise use the temp field. The setters raise
            ' PropertyChanged in both cases.
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return strAuftragNr
            Else
                Return objRow.Item("AuftragNr").ToString
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse ValidRow() = False Then
                strAuftragNr = value
            Else
                objRow.Item("AuftragNr") = value
            End If
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public Property Status As TypAuftragStatus
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return intStatus
            Else
                Return CType(objRow.Item("Status"), TypAuftragStatus)
            End If
        End Get
        Set(ByVal value As TypAuftragStatus)
            If objRow Is Nothing OrElse ValidRow() = False Then
                ' The incoming status is passed through GetStatusFürUnterpos before it is stored
                ' on either path. The getter returns the stored, already converted value.
                intStatus = GetStatusFürUnterpos(value)
            Else
                objRow.Item("Status") = GetStatusFürUnterpos(value)
            End If
            PropertyChanged("Status")
        End Set
    End Property
    Public Property SonstKey As String
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return strSonstKey.ToString()
            Else
                Return objRow.Item("SonstKey").ToString()
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse ValidRow() = False Then
                strSonstKey = value
            Else
                objRow.Item("SonstKey") = value
            End If
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public Property LfdZaehler As Integer
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return intLfdZaehler
            Else
                Return CInt(objRow.Item("LfdZaehler"))
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse ValidRow() = False Then
                intLfdZaehler = value
            Else
                objRow.Item("LfdZaehler") = value
            End If
            PropertyChanged("LfdZaehler")
        End Set
    End Property
    Public Property BildTyp As Integer
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return intBildTyp
            Else
                Return UtilInt.NZ(objRow.Item("BildTyp"), 0)
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse ValidRow() = False Then
                intBildTyp = value
            Else
                objRow.Item("BildTyp") = value
            End If
            PropertyChanged("BildTyp")
        End Set
    End Property
    Public Property DateitypID As Short
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return shtDateitypID
            Else
                Return CShort(UtilInt.NZ(objRow.Item("DateitypID"), 0))
            End If
        End Get
        Set(ByVal value As Short)
            If objRow Is Nothing OrElse ValidRow() = False Then
                shtDateitypID = value
            Else
                objRow.Item("DateitypID") = value
            End If
            PropertyChanged("DateitypID")
        End Set
    End Property
    Public Property Reihenfolge As Short
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return shtReihenfolge
            Else
                Return CShort(UtilInt.NZ(objRow.Item("Reihenfolge"), 0))
            End If
        End Get
        Set(ByVal value As Short)
            If objRow Is Nothing OrElse ValidRow() = False Then
                shtReihenfolge = value
            Else
                objRow.Item("Reihenfolge") = value
            End If
            PropertyChanged("Reihenfolge")
        End Set
    End Property
    Public Overridable Property Dateiname As String
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return strDateiname.ToString()
            Else
                Return objRow.Item("Dateiname").ToString()
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse ValidRow() = False Then
                strDateiname = value
            Else
                objRow.Item("Dateiname") = value
            End If
            PropertyChanged("Dateiname")
            ' Raises notifications for the file-derived properties so bindings refresh them after
            ' the name changes.
            OnFilenameChanged()
        End Set
    End Property
    Public Property Drucken As Boolean
        Get
            If objRow Is Nothing OrElse ValidRow() = False Then
                Return blnDrucken
            Else
                Return CBool(objRow.Item("Drucken"))
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing OrElse ValidRow() = False Then
                blnDrucken = value
            Else
                objRow.Item("Drucken") = value
            End If
            PropertyChanged("Drucken")
        End Set
    End Property

    Public Overrides Sub Delete()
        ' Only marks the row as deleted in its DataTable. The database row is removed when the
        ' adapter's Update later processes that row, as SaveChanges does.
        objRow.Delete()
    End Sub

    ''' <summary>
    ''' Wraps a row that already exists, for example one loaded by the parent collection. No keys
    ''' are copied from the parent.
    ''' </summary>
    Public Sub New(ByVal ParentCol As clsPositionDateilinksCollection, ByVal Row As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow)
        MyBase.New()
        objRow = Row
        Me.ParentPositionCollection = ParentCol
    End Sub
    Public Sub New(ParentCol As clsPositionDateilinksCollection, ByVal CreateNewRow As Boolean)
        MyBase.New()
        Me.ParentPositionCollection = ParentCol
        If ParentCol IsNot Nothing Then
            ' The table adapter belongs to the collection that holds the parent position, so that
            ' collection must be a clsPositionCollection.
            Dim AuftragCol As clsPositionCollection = TryCast(ParentPositionCollection.ParentPos.ParentPositionCollection, clsPositionCollection)
            If CreateNewRow Then
                With ParentPositionCollection.ParentPos
                    ' Inserts the database record straight away with the parent's keys and default
                    ' content. The record is then read back so that objRow reflects the stored
                    ' values.
                    AuftragCol.AdapterDateilinks.Insert(.AuftragNr, GetStatusFürUnterpos(.AuftragStatus), .SonstKey, .LfdZaehler, 0, 0, 0, "", True)
                    ' ClearBeforeFill is turned off so the fill adds the new record to the table
                    ' without dropping the links already loaded. It is turned back on right after.
                    AuftragCol.AdapterDateilinks.ClearBeforeFill = False
                    AuftragCol.AdapterDateilinks.FillLastInserted(ParentPositionCollection.DateilinksDataTable, .AuftragNr, GetStatusFürUnterpos(.AuftragStatus), .SonstKey, .LfdZaehler)
                    AuftragCol.AdapterDateilinks.ClearBeforeFill = True
                    ' The row just filled is taken to be the last row in the table.
                    objRow = ParentPositionCollection.DateilinksDataTable.Rows(ParentPositionCollection.DateilinksDataTable.Count - 1)
                End With
            Else
                With ParentPositionCollection.ParentPos
                    ' With no row, these assignments go into the temp fields. CheckTempFelder
                    ' later copies them into a new row.
                    Me.AuftragNr = .AuftragNr
                    Me.Status = GetStatusFürUnterpos(.AuftragStatus)
                    Me.SonstKey = .SonstKey
                    Me.LfdZaehler = .LfdZaehler
                End With
            End If

        End If
    End Sub

    Public Overrides Sub SaveChanges()
        ' Writes only this object's row through the parent collection's adapter. Depending on the
        ' row's state, this inserts, updates or deletes the record.
        Dim AuftragCol As clsPositionCollection = TryCast(ParentPositionCollection.ParentPos.ParentPositionCollection, clsPositionCollection)
        AuftragCol.AdapterDateilinks.Update(objRow)
    End Sub

    Public ReadOnly Property Dateiinhalt_Base64 As String
        Get
            ' Reads the whole file into memory, so large files cost memory and grow by about a
            ' third as Base64 (3 bytes become 4 characters). If reading fails, a message box shows
            ' the error and "" is returned.
            Dim locDateiname As String = App.ProgPfad.GetDateinameAllgemein(Me.Dateiname)
            Try
                Return Convert.ToBase64String(File.ReadAllBytes(locDateiname))
            Catch ex As Exception
                MsgBox("Fehler: " & ex.Message)
            End Try
            Return ""
        End Get
    End Property

    Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
        ' Starts from the base export list and adds the file name and the Base64 file content,
        ' both with an empty third argument.
        XMLExportDefinition = MyBase.XMLExportDefinition(Art)
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "Dateiname", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "Dateiinhalt_Base64", ""))
    End Function

    Public Overrides Sub CopyTo(Ziel As Xml.XmlNode)
        ' Each file link is written as its own "Unterposition" element under Ziel, using export
        ' definition 0.
        Dim D As Xml.XmlNode = Ziel.OwnerDocument.CreateElement("Unterposition")
        Ziel.AppendChild(D)
        clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition(0), D)
    End Sub

    Public Overrides Sub CopyFrom(Quelle As Xml.XmlNode)

    End Sub

    Public Overrides Function XMLExportProperty(P As Reflection.PropertyInfo) As Boolean
        ' Returns the base class's decision unchanged; no property is added or excluded here.
        If MyBase.XMLExportProperty(P) Then
            Return True
        End If
        Return False
    End Function
End Class
