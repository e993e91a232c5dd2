' Designer-generated partial class for a form derived from VorgabeForm that declares its input
' controls as WithEvents fields, so Handles clauses can bind to their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Evrovan_WebService_Zugang
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbxAnzahlDruckeVorSenden As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents cbxStandOrt2 As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents EvrovanLabel26 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel27 As Quatero.Controls.evrovanLabel
    Friend WithEvents cbxHKZ_GC As Quatero.Basis.Vorgaben.VorgabeMCComboBox
    Friend WithEvents tbxEmailText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnMessUndAusstatt As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents chkDokumenteNichtLöschen As Quatero.Basis.Vorgaben.VorgabeCheckBox

    ''' <summary>
    ''' Shared, so one Standort value is held for the class and seen by every open instance of this
    ''' form, not stored per form.
    ''' </summary>
    Public Shared Standort As eStandort

End Class
