Imports System.Windows.Forms


Public Class FormData : Inherits EvrovanForm

    #Region " Member Fields "

    Private m_SelectDatenSatzMode As Boolean = False

    #End Region

        #Region " Constructor "

        ''' <summary>
        ''' With Dialog True the constructor itself shows the form modally and only returns after it
        ''' closes. Because the result defaults to Cancel, closing without a pick reports Cancel.
        ''' SelectDatenSatzMode can only take effect if the form is shown later.
        ''' </summary>
        Public Sub New(ByVal dt As DataTable, Optional ByVal Dialog As Boolean = False, Optional ByVal Titel As String = "Quatero")

            Call MyBase.New()

            'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
            InitializeComponent()

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            '
            ' Standard-Anzeigewert
            Me.DialogResult = DialogResult.Cancel

            Me.Text = Titel

            Me.bs.DataSource = dt

            Me.bNavAuswahl.BindingSource = Me.bs
            Me.grdAuswahl.DataSource = bs

            ' Dialog ?
            If Dialog = True Then
                Me.ShowDialog()
            End If

        End Sub

        #End Region

        #Region " Event Handler "

        ''' <summary>
        ''' Content des Grid (BindingNavigator) neu ermitteln
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        Private Sub bNavAuswahl_BindingContextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNavAuswahl.BindingContextChanged

            Try

                If Not bNavAuswahl.BindingSource Is Nothing AndAlso _
                    Not bNavAuswahl.BindingSource.DataSource Is Nothing Then

                    ' Any data source other than a DataTable throws here. The error is only
                    ' written to debug output and the count text stays unchanged.
                    Dim dt As DataTable = _
                        DirectCast(bNavAuswahl.BindingSource.DataSource, DataTable)

                    ' Singular only for exactly one row. Zero rows use the plural.
                    If dt.Rows.Count = 1 Then
                        bNavAuswahl.CountItemFormat = "{0} Satz"

                    Else
                        bNavAuswahl.CountItemFormat = "{0} Sätze"

                    End If

                End If

            Catch ex As Exception
                Debug.Print("#FormData.bNavAuswahl_BindingContextChanged#" & vbCrLf & ex.Message)
            End Try

        End Sub

    Private Sub grdAuswahl_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellDoubleClick

        ' A double-click closes the form with OK only in selection mode. Otherwise it does
        ' nothing.
        If Me.m_SelectDatenSatzMode = True Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub
        End If

    End Sub

    #End Region

    #Region " Properties "

    ''' <summary>
    ''' Eigenschaft DataGridView
    ''' </summary>
    ''' <value>Ein Wert vom vom Typ Windows.Forms.DataGridView</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DataGridView() As Windows.Forms.DataGridView

        Get
            Return Me.grdAuswahl
        End Get

        Set(ByVal picDataGrid As Windows.Forms.DataGridView)
        	' The new grid is neither added to Controls nor bound to bs. Its events take over the
        	' Handles clauses of this field.
        	Me.grdAuswahl = picDataGrid
        End Set

    End Property

    ''' <summary>
    ''' Eigenschaft SelectDatenSatzMode
    ''' </summary>
    ''' <value>Ein Wert vom vom Typ Boolean</value>
    ''' <returns></returns>
    ''' <remarks>Nur Steuern, nicht mehr durchschalten, beim klick in der Ansicht</remarks>
    Public Property SelectDatenSatzMode() As Boolean

        Get
            Return Me.m_SelectDatenSatzMode
        End Get

        Set(ByVal pblnSelectDatenSatzMode As Boolean)
        	Me.m_SelectDatenSatzMode = pblnSelectDatenSatzMode
        End Set

    End Property

#End Region

End Class
