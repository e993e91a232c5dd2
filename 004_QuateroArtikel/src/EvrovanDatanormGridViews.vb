Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

''' <summary>
''' The firms that offer their Datanorm files on the online service
''' (Artikel_WebService.DatanormOnline.Firmenliste), read when the grid is first shown. The
''' properties give the selected firm; dragging a row hands its firm number on as text.
''' </summary>
Public Class EvrovanDatanormFirmenGridView
    Inherits EvrovanDataGridView

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        If DesignMode OrElse DataSource IsNot Nothing Then Return
        DataSource = New Artikel_WebService.DatanormOnline(New Artikel_WebService).Firmenliste()
    End Sub

    Private Function Wert(ByVal Spalte As String) As String
        If CurrentRow Is Nothing OrElse Not Columns.Contains(Spalte) Then Return ""
        Return UtilString.NZ(CurrentRow.Cells(Spalte).Value)
    End Function

    Public ReadOnly Property Firmennummer As Long
        Get
            Return UtilLong.NZ(Wert("UnternehmensID"), 0)
        End Get
    End Property
    Public ReadOnly Property FirmenName As String
        Get
            Return Wert("Name")
        End Get
    End Property
    Public ReadOnly Property Strasse As String
        Get
            Return Wert("Strasse")
        End Get
    End Property
    Public ReadOnly Property PLZ As String
        Get
            Return Wert("PLZ")
        End Get
    End Property
    Public ReadOnly Property Ort As String
        Get
            Return Wert("Ort")
        End Get
    End Property
    Public ReadOnly Property Land As String
        Get
            Return Wert("Land")
        End Get
    End Property
    Public ReadOnly Property WarenKorbVorhanden As Boolean
        Get
            Return UtilBool.NZ(Wert("WarenKorb"), False)
        End Get
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim Info As HitTestInfo = HitTest(e.X, e.Y)
        If e.Button = MouseButtons.Left AndAlso Info.RowIndex >= 0 Then
            CurrentCell = Rows(Info.RowIndex).Cells(Math.Max(Info.ColumnIndex, 0))
            DoDragDrop(Firmennummer.ToString, DragDropEffects.Copy)
        End If
    End Sub

End Class

''' <summary>
''' The files a firm offers on the Datanorm online service (Artikel_WebService.DatanormOnline
''' .Dateienliste), filled by Show_Grid. The properties give the selected file.
''' </summary>
Public Class EvrovanDatanormDateienGridView
    Inherits EvrovanDataGridView

    ''' <summary>Datanorm lists the Datanorm files; Online the UGL files on the server (the
    ''' upload sends them as type 1); Offline is the UGL grid's state before it goes online.</summary>
    Public Enum eDateiTyp
        Datanorm
        Online
        Offline
    End Enum

    Public Property DateiTyp As eDateiTyp = eDateiTyp.Datanorm
    ''' <summary>Leaves the PDF files out of the list that Show_Grid fetches.</summary>
    Public Property OhnePdf As Boolean

    Public Sub Show_Grid(ByVal FirmenNummer As Long, ByVal KundenNummer As String, ByVal Benutzer As String, ByVal Passwort As String)
        Dim WebService As New Artikel_WebService With {.FirmenNummer = FirmenNummer, .SHKConnect_KdnR = KundenNummer,
            .SHKConnect_BenutzerName = Benutzer, .SHKConnect_Passwort = Passwort, .DateiTyp = DateiTyp}
        Dim Liste As DataTable = New Artikel_WebService.DatanormOnline(WebService).Dateienliste()
        If OhnePdf AndAlso Liste IsNot Nothing AndAlso Liste.Columns.Contains("Dateiname") Then
            Liste.DefaultView.RowFilter = "Dateiname NOT LIKE '*.pdf'"
        End If
        DataSource = Liste
    End Sub

    Private Function Wert(ByVal Spalte As String) As String
        If CurrentRow Is Nothing OrElse Not Columns.Contains(Spalte) Then Return ""
        Return UtilString.NZ(CurrentRow.Cells(Spalte).Value)
    End Function

    Public ReadOnly Property Dateiname As String
        Get
            Return Wert("Dateiname")
        End Get
    End Property
    Public ReadOnly Property Groesse As Long
        Get
            Return UtilLong.NZ(Wert("Groesse"), 0)
        End Get
    End Property
    Public ReadOnly Property Url As String
        Get
            Return Wert("URL")
        End Get
    End Property
    Public ReadOnly Property Datei_Authentifizierung As String
        Get
            Return Wert("Authentifizierung")
        End Get
    End Property
    Public ReadOnly Property Datei_Benutzer As String
        Get
            Return Wert("Benutzer")
        End Get
    End Property
    Public ReadOnly Property Datei_Passwort As String
        Get
            Return Wert("Passwort")
        End Get
    End Property
    Public ReadOnly Property Datei_Cookie As String
        Get
            Return Wert("Cookie")
        End Get
    End Property

End Class
