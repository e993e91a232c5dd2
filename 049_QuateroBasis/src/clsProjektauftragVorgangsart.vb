' Describes one entry identified by the inherited AuftragNr, AuftragStatus and SonstKey, and adds
' its print date. DruckDatum is read from Auftrag_Druckdatum through Connection on first access
' and then cached, with 1 January 1900 standing for "not printed". The display properties build on
' that value. The constructor that takes a date supplies it directly, so no query is needed.
Option Explicit On

Public Class clsProjektauftragVorgangsart
    Inherits clsPositionenEingrenzung

    Private blnDruckErmittelt As Boolean
    ''' <summary>
    ''' 1900-01-01 is both the initial value and what a DBNull date becomes, and the display
    ''' properties treat it as not printed.
    ''' </summary>
    Private datDruckdatum As Date = DateSerial(1900, 1, 1)
    Public Property DruckDatum() As Date
        Get
            If Not blnDruckErmittelt Then
                Dim ds As DataSet = Nothing
                ' For the first group of statuses a row is matched by AuftragNr and Status alone.
                ' For StatusLieferschein, StatusAbschlagRechnung and StatusGutschrift, SonstKey
                ' must also match the Nummer column.
                Select Case AuftragStatus
                    Case evrovanProjektauftrag.TypAuftragStatus.MinStatus, _
                         evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, _
                         evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, _
                         evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, _
                         evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung

                        ds = evrovanProjektauftrag.OpenDataset(Connection, _
                             "SELECT Druckdatum FROM Auftrag_Druckdatum" & _
                             " WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND Status=" & AuftragStatus)
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, _
                         evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung, _
                         evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                        ds = evrovanProjektauftrag.OpenDataset(Connection, _
                             "SELECT Druckdatum FROM Auftrag_Druckdatum" & _
                             " WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND Status=" & AuftragStatus & _
                             " AND Nummer='" & Replace(SonstKey, "'", "''") & "'")
                End Select
                ' With no matching row, the date keeps its current value.
                If ds.Tables(0).Rows.Count > 0 Then
                    If IsDBNull(ds.Tables(0).Rows(0).Item("Druckdatum")) Then
                        datDruckdatum = DateSerial(1900, 1, 1)
                    Else
                        datDruckdatum = ds.Tables(0).Rows(0).Item("Druckdatum")
                    End If
                End If
                blnDruckErmittelt = True
                ' The connection is dropped after the first load, so Connection is Nothing for any
                ' later use by this instance.
                Connection = Nothing
            End If
            DruckDatum = datDruckdatum
        End Get
        Set(ByVal value As Date)
            ' Assigning marks the date as known, so a later read returns it without a query.
            blnDruckErmittelt = True : datDruckdatum = value
        End Set
    End Property
    Public ReadOnly Property AnzeigeDruckdatum() As String
        Get
            If DruckDatum = DateSerial(1900, 1, 1) Then
                Return ""
            Else
                ' ToShortDateString formats the date in the current culture.
                Return DruckDatum.ToShortDateString
            End If
        End Get
    End Property
    Public ReadOnly Property VorgangGedruckt() As Boolean
        Get
            Return DruckDatum > DateSerial(1900, 1, 1)
        End Get
    End Property
    Public ReadOnly Property AnzeigeFliesstext() As String
        Get
            ' Connection is passed before DruckDatum is evaluated in the same expression. The
            ' result is the status text, then ", " and SonstKey when SonstKey is not empty, then
            ' ", " and the date unless it is the 1900 value.
            Return evrovanProjektauftrag.GetAuftragStatusText(Connection, AuftragStatus) _
                & IIf(SonstKey <> "", ", " & SonstKey, "") _
                & IIf(DruckDatum = DateSerial(1900, 1, 1), "", ", " & DruckDatum)
        End Get
    End Property
    Public Sub New(ByVal ACon As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal Status As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String)
        MyBase.New()
        Me.AuftragNr = AuftragNr
        Me.AuftragStatus = Status
        Me.SonstKey = SonstKey
        Connection = ACon
    End Sub
    ''' <summary>
    ''' Use this overload when the print date is already known; DruckDatum then never runs its
    ''' query.
    ''' </summary>
    Public Sub New(ByVal ACon As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal Status As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal Druckdatum As Date)
        MyBase.New()
        Me.AuftragNr = AuftragNr
        Me.AuftragStatus = Status
        Me.SonstKey = SonstKey
        Me.DruckDatum = Druckdatum
        Connection = ACon
    End Sub
End Class
