' Runs a filtered delivery-note overview query and exposes its result rows for display and
' selection. The caller sets the filter properties, and Get_LieferscheineFürUebersicht sends all
' of them to a stored procedure and rebuilds Rows from the returned table. When a selection list
' is assigned, the first selected row's Nummer and LieferscheinNummer are pushed to the parent
' object given in the constructor, which is then told to show the positions.
Option Strict Off
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class clsDaten_BestellWarenEin_LS_Kopf_Uebersicht
    Implements System.ComponentModel.INotifyPropertyChanged

#Region "Filter"
    ''' <summary>
    ''' Each filter property is passed unchanged as a stored-procedure parameter, so these defaults
    ''' are what the query receives when the caller sets nothing.
    ''' </summary>
    Public Property AB_Nummer As String = "*"
    Public Property LS_Nummer As String = "*"
    Public Property RG_Nummer As String = "*"
    Public Property DatumVerwenden As Boolean = False
    Public Property VonDatum As Date = CDate("01.01.1900")
    Public Property BisDatum As Date = CDate("01.01.1900")
    Public Property Lieferant_HKZ As String = "*"
    Public Property Artikel_HKZ As String = "*"
    Public Property Artikel_Bestellnr As String = "*"
    Public Property NurBestaetigte As Boolean = False
    Public Property LieferMenge_Von As Double = -1
    Public Property LieferMenge_Bis As Double = -1
    Public Property VerglOperator As String = "="
#End Region

#Region "Felder"
    Private dt As DataTable
    Private m_SelectedItemList As Object
    Private objCol As New ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition)
    Private parent As Object
#End Region

#Region "Properties"

    Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition)
        Get
            Return objCol
        End Get
    End Property

    Public Property AktZeile As clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition
        Get
            If Not SelectedItemList Is Nothing Then
                If (SelectedItemList.count > 0) Then
                    Return TryCast(SelectedItemList(0), clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition)
                End If
            End If

            Return Nothing
        End Get
        Set(value As clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition)
            SelectedItemList(0) = value
        End Set
    End Property

    ''' <summary>
    ''' Liste, in der die aktuell selektierten Zeilen liegen.
    ''' Beim Setzen werden Vorgang und Lieferschein an das übergeordnete Objekt weitergegeben.
    ''' </summary>
    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(ByVal value As Object)
            m_SelectedItemList = value
            ' The field is assigned first so that AktZeile, which reads it, sees the new
            ' selection. Access to parent is late bound under Option Strict Off, so at runtime
            ' parent must expose AktVorgang, AktLieferschein and LieferscheinPositionenAnzeigen.
            ' Nothing is forwarded when there is no parent or no first row of the expected type.
            If Not parent Is Nothing AndAlso Not AktZeile Is Nothing Then
                parent.AktVorgang = AktZeile.Nummer
                parent.AktLieferschein = AktZeile.LieferscheinNummer
                parent.LieferscheinPositionenAnzeigen()
            End If
        End Set
    End Property
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Diese Funktion holt die Lieferscheine zu den gesetzten Filterwerten.
    ''' </summary>
    Public Sub Get_LieferscheineFürUebersicht()
        dt = Nothing

        Dim cmd As New SqlCommand
        ' The timeout is given in seconds, so 10800 lets the procedure run for up to three hours.
        cmd.CommandTimeout = 10800
        cmd.Connection = Vorgabewerte.SqlConnector.GetSqlCon()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Bestellung_LieferscheinUebersicht"
        ' AddWithValue derives each SQL parameter type from the .NET value. A String filter
        ' becomes a string parameter, a Date becomes a date-time parameter, and a Boolean such as
        ' DatumVerwenden becomes Bit.
        cmd.Parameters.AddWithValue("@IN_AB_Nummer", AB_Nummer)
        cmd.Parameters.AddWithValue("@IN_LS_Nummer", LS_Nummer)
        cmd.Parameters.AddWithValue("@IN_RG_Nummer", RG_Nummer)
        cmd.Parameters.AddWithValue("@IN_VonDatum", VonDatum)
        cmd.Parameters.AddWithValue("@IN_BisDatum", BisDatum)
        cmd.Parameters.AddWithValue("@IN_DatumAuswerten", DatumVerwenden)
        cmd.Parameters.AddWithValue("@IN_NurBestaetigteLieferungen", NurBestaetigte)
        cmd.Parameters.AddWithValue("@IN_Lieferant_HKZ", Lieferant_HKZ)
        cmd.Parameters.AddWithValue("@IN_Artikel_HKZ", Artikel_HKZ)
        cmd.Parameters.AddWithValue("@IN_Artikel_BestellNr", Artikel_Bestellnr)
        cmd.Parameters.AddWithValue("@IN_LieferMenge_Von", LieferMenge_Von)
        cmd.Parameters.AddWithValue("@IN_LieferMenge_Bis", LieferMenge_Bis)
        cmd.Parameters.AddWithValue("@IN_VergleichsOP", VerglOperator)
        dt = Vorgabewerte.SqlConnector.GetData(cmd)

        ' The collection is cleared and refilled in place, so bindings to Rows stay attached. Each
        ' returned DataRow is wrapped as a row definition.
        objCol.Clear()
        For Each dr As DataRow In dt.Rows
            objCol.Add(New clsDaten_BestellWarenEin_Uebersicht_Kopf_Row_Definition(dr))
        Next
    End Sub
#End Region

#Region "New"

    Sub New(parent As Object)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Without a parent, selection changes are stored but not forwarded.
    ''' </summary>
    Sub New()
        parent = Nothing
    End Sub
#End Region

#Region "PropertyChanged"
    ''' <summary>
    ''' The interface event is private, so outside code can raise it only through
    ''' PropertyChanged(Name). Nothing in this class calls that method itself.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

End Class
