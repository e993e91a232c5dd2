' A settings form that lists seven fixed export fields in a grid, each with a checkbox. On load,
' each field's flag is read from the registry under "ZeitenExportieren_" plus the field name. A
' mouse click flips the flag of the selected row and writes it back as "Wahr" or "Falsch". It then
' asks the parent export form to rebuild its output.
Imports Quatero.Basis.Lizenz
Imports Quatero.Basis.Meldung
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Public Class ZeitErfExportFeldAusw

#Region "Fields"
    Private Property Main As ZeitErfExport

    Private _dtFelder As DataTable = New DataTable
    ''' <summary>
    ''' The order here sets the grid's row order, and each name also forms the suffix of its
    ''' registry key.
    ''' </summary>
    Private ColFelder() As String = {"ProjektNr", "MitarbeiterNr", "Kostenstelle", "Lohnartnummer", "Datum", _
                                     "Stunden", "Lohn"}

#End Region

#Region "Properties"
    Public Property dtFelder() As DataTable
        Get
            Return _dtFelder
        End Get
        Set(ByVal Value As DataTable)
            _dtFelder = Value
        End Set
    End Property

#End Region

#Region "Sub New"
    Public Sub New(ByVal Parent As ZeitErfExport)
        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()
        Main = Parent
    End Sub

#End Region

#Region "Methods"

    Sub CFGAktiviert(ByVal blnCFGAktiviert As Boolean)
        ' In configuration mode the field grid is hidden.
        grdvFelder.Visible = Not blnCFGAktiviert
    End Sub

    Private Sub loadDataInGrdView()
        ' The table gets its two columns here, so it must not already contain them when the form
        ' loads.
        dtFelder.Columns.Add("Feldname", GetType(String))
        dtFelder.Columns.Add("Auswahl", GetType(Boolean))
        Dim blnAuswahlVal As Boolean
        For Each Feld As String In Me.ColFelder
            Try
                blnAuswahlVal = Me.Main.getBooleanByRegStr(RegistryStr.GetSetting(RegistrySection.Zeiterfassung, "ZeitenExportieren_" & Feld))
            Catch ex As Exception
            End Try
            Dim drFeld As DataRow = dtFelder.NewRow
            drFeld("Feldname") = Feld
            drFeld("Auswahl") = blnAuswahlVal
            dtFelder.Rows.Add(drFeld)
        Next
        grdvFelder.DataSource = dtFelder
    End Sub

    Private Sub ZeitErfExportFeldAusw_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadDataInGrdView()
    End Sub

    Private Sub grdvFelder_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdvFelder.MouseClick
        Try
            If grdvFelder.SelectedRows.Count > 0 Then
                ' Only the first selected row is toggled; the new value is the inverse of the
                ' value the cell currently shows.
                Dim blnAuswahl As Boolean = Not UtilBool.NZ(grdvFelder.SelectedRows(0).Cells("Auswahl").Value)
                Dim strAuswahl As String = "Wahr"
                grdvFelder.SelectedRows(0).Cells("Auswahl").Value = blnAuswahl
                ' The flag is stored as text, "Wahr" or "Falsch", which loadDataInGrdView later
                ' turns back into a Boolean through getBooleanByRegStr.
                Select Case blnAuswahl
                    Case True
                        strAuswahl = "Wahr"
                    Case False
                        strAuswahl = "Falsch"
                End Select
                RegistryStr.SaveSetting(RegistrySection.Zeiterfassung, "ZeitenExportieren_" & grdvFelder.SelectedRows(0).Cells("Feldname").Value, strAuswahl)
                ' The registry is written before this call, so the parent's refresh already sees
                ' the changed field selection.
                Main.Aktualisieren()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

   
End Class
