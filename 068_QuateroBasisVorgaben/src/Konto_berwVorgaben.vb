Imports Quatero.Basis.Registry
Imports Quatero.Controls

Public Class KontoÜberwVorgaben
    ''' <summary>
    ''' LoadFormualar must follow InitializeComponent, which creates the combo box.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadFormualar()
    End Sub

    Public Sub LoadFormualar()
        ' Month numbers here must stay 1 to 12 to match the stored default of 1.
        Me.cmbGeschäftsJahrBeginn.DataSource = ComboBoxWert.GetComboBoxDataTable("1;Januar;2;Februar;3;März;4;April;5;Mai;6;Juni;7;Juli;8;August;" &
        "9;September;10;Oktober;11;November;12;Dezember")
        Me.cmbGeschäftsJahrBeginn.DisplayMember = "Display"
        Me.cmbGeschäftsJahrBeginn.ValueMember = "Value"

    End Sub
End Class
