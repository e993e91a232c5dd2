' Form that shows two ZeitErfListDruckDGRV grids, the first of the kind named by Art and the
' second always of kind Mitarbeiter, each filled from a passed DataTable and placed into its own
' host control. Double buffering on the layout panel and composited window painting are set to
' reduce flicker.
Imports System.Windows.Forms

Public Class ZeitErfListDruck_KST_LA_DGRV

    Public Property DGRV_KST_LA() As ZeitErfListDruckDGRV
    Public Property DGRV_Mitarbeiter() As ZeitErfListDruckDGRV

    Public Sub New(ByVal dtKST_LA As DataTable, ByVal dtMitarbeiter As DataTable, Optional ByVal Art As String = "Mitarbeiter")

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        SetDoubleBuffered(TableLayoutPanel1)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        DGRV_KST_LA = New ZeitErfListDruckDGRV(Art)
        DGRV_Mitarbeiter = New ZeitErfListDruckDGRV("Mitarbeiter")
        DGRV_KST_LA.SetDatagridview(dtKST_LA)
        DGRV_Mitarbeiter.SetDatagridview(dtMitarbeiter)

        SFH_KST_LA.SubForm = DGRV_KST_LA
        SFH_Mitarbeiter.SubForm = DGRV_Mitarbeiter
    End Sub

    Public Shared Sub SetDoubleBuffered(ByVal c As Control)
        If System.Windows.Forms.SystemInformation.TerminalServerSession Then
            Return
        End If

        ' DoubleBuffered is protected on Control, so it is set through reflection with the
        ' NonPublic and Instance binding flags.
        Dim aProp As System.Reflection.PropertyInfo = _
              GetType(System.Windows.Forms.Control).GetProperty( _
                      "DoubleBuffered", _
                      System.Reflection.BindingFlags.NonPublic Or _
                      System.Reflection.BindingFlags.Instance)

        aProp.SetValue(c, True, Nothing)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            'Add WS_EX_COMPOSITED, supported as of Win2K/XP
            Dim cp As CreateParams = MyBase.CreateParams
            ' The OR keeps every extended style the base class already set and adds the composited
            ' flag.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
