' Declares the controls of a form derived from VorgabeForm, along with one private integer
' constant. The controls are a TabControl with seven tab pages, EvrovanGroupBox containers, many
' VorgabeCheckBox fields, several VorgabeComboBox and VorgabeMCComboBox fields, labels, and a few
' Evrovan button and text box controls. Every control field is Friend WithEvents, so code in the
' same assembly can reach it and handlers can bind to its events through Handles clauses. Each
' field holds Nothing until something assigns it. Every later assignment moves any Handles
' handlers from the old object to the new one, so setting a field to Nothing unhooks them.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.FormsCore

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Chef_dashboard_Vorgaben
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' VorgabeCheckBox12, Label18, Label19 and VorgabeComboBox1 are declared before TabControl1,
    ''' but declaration order alone does not decide where a control appears on the form or its tab
    ''' order.
    ''' </summary>
    Friend WithEvents VorgabeCheckBox12 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents VorgabeComboBox1 As Quatero.Basis.Vorgaben.VorgabeComboBox
    ''' <summary>
    ''' TabControl1 and TabPage1 to TabPage7 are standard Windows Forms types. A TabPage shows
    ''' inside a TabControl only once it is in that control's TabPages collection, which declaring
    ''' the field does not do.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' From TabPage2 through TabPage6 the declarations repeat one sequence: a tab page, an
    ''' EvrovanGroupBox followed by four check boxes, a second EvrovanGroupBox followed by three, a
    ''' RegieNN check box and a label. For TabPage2 that is EvrovanGroupBox3 with 9, 10, 11 and 13,
    ''' then EvrovanGroupBox4 with 14 to 16, then Regie02 and Label3.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox9 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox10 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox11 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox13 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox14 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox15 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox16 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    ''' <summary>
    ''' Regie02 has the same VorgabeCheckBox type as its neighbours, so only its name sets it apart
    ''' from the other check boxes in its block. The same holds for Regie01 and Regie03 to Regie06.
    ''' </summary>
    Friend WithEvents Regie02 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox5 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox26 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox27 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox28 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox29 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox6 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox30 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox31 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox32 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Regie03 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox7 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox34 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox35 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox36 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox37 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox8 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox38 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox39 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox40 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Regie04 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox9 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox42 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox43 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox44 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox45 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox10 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox46 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox47 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox48 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Regie05 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox11 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox50 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox51 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox52 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox53 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox12 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents VorgabeCheckBox54 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox55 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox56 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Regie06 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Two runs of eight check boxes, 1 to 8 and 18 to 25, are each followed by a label and a
    ''' VorgabeMCComboBox. The combo boxes are declared as VorgabeMCComboBox1 and
    ''' VorgabeMCComboBox3.
    ''' </summary>
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox7 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox8 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeMCComboBox1 As Quatero.Basis.Vorgaben.VorgabeMCComboBox
    Friend WithEvents VorgabeCheckBox18 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox19 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox20 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox21 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox22 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox23 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox24 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox25 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VorgabeMCComboBox3 As Quatero.Basis.Vorgaben.VorgabeMCComboBox
    ''' <summary>
    ''' EvrovanGroupBox2 through Label1 follow the same shape as the TabPage2 to TabPage6 blocks,
    ''' but numbered downward: CheckBox8 to CheckBox5 after EvrovanGroupBox2, then CheckBox4 to
    ''' CheckBox2 after EvrovanGroupBox1, then Regie01.
    ''' </summary>
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    ''' <summary>
    ''' Despite the plain name, CheckBox2 to CheckBox8 are VorgabeCheckBox fields, the same type as
    ''' the VorgabeCheckBoxNN fields. No CheckBox1 field is declared.
    ''' </summary>
    Friend WithEvents CheckBox8 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox7 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents CheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Regie01 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Drucken is a plain GroupBox, unlike the EvrovanGroupBox containers used elsewhere on this
    ''' form. Code that walks the group boxes by type will not see it.
    ''' </summary>
    Friend WithEvents Drucken As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Formvorlage is a VorgabeComboBox, the same type as VorgabeComboBox1 and the six
    ''' drpAuswertung fields, and is declared right after Drucken and Label9.
    ''' </summary>
    Friend WithEvents Formvorlage As Quatero.Basis.Vorgaben.VorgabeComboBox
    ''' <summary>
    ''' VorgabeCheckBox58 to VorgabeCheckBox69 are declared out of numeric order, with 59 before 58,
    ''' and 70 is declared much further down. A search by number should therefore not rely on
    ''' position in this list.
    ''' </summary>
    Friend WithEvents VorgabeCheckBox59 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox58 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox60 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox61 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox62 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox63 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox64 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox65 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox66 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox67 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox68 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox69 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ImportStart and SQL_Script are Evrovan controls rather than Vorgabe controls. Code that only
    ''' looks for Vorgabe controls on this form will pass over them.
    ''' </summary>
    Friend WithEvents ImportStart As Quatero.Controls.EvrovanButton
    Friend WithEvents SQL_Script As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' drpAuswertung01 to drpAuswertung06 are all VorgabeComboBox. Their numbering is separate from
    ''' VorgabeComboBox1, so a change meant for every combo box of this type has to cover all three
    ''' naming groups: these six, VorgabeComboBox1 and Formvorlage.
    ''' </summary>
    Friend WithEvents drpAuswertung01 As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents drpAuswertung02 As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents drpAuswertung03 As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents drpAuswertung04 As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents drpAuswertung05 As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents drpAuswertung06 As Quatero.Basis.Vorgaben.VorgabeComboBox
    ''' <summary>
    ''' StatistID and UeberID are Evrovan text boxes, not Vorgabe controls, so the same applies to
    ''' them.
    ''' </summary>
    Friend WithEvents StatistID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents UeberID As Quatero.Controls.EvrovanTextBox
    ''' <summary>
    ''' Label11 is declared before Label10, right after the two ID text boxes.
    ''' </summary>
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' VorgabeCheckBox17, 33, 41, 49 and 57 fill the numbers skipped by the tab page blocks above,
    ''' and 70 continues the run that ends at 69. With these declared, every number from
    ''' VorgabeCheckBox1 to VorgabeCheckBox70 has a field.
    ''' </summary>
    Friend WithEvents VorgabeCheckBox17 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox33 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox41 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox49 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox57 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox70 As Quatero.Basis.Vorgaben.VorgabeCheckBox

    ''' <summary>
    ''' Because Chef_Desk_Liste is Private and Const, 8011 is fixed at compile time and usable only
    ''' inside this class. Editing it changes every use within the class at once, and nothing
    ''' outside the class can read or override it.
    ''' </summary>
    Private Const Chef_Desk_Liste As Integer = 8011

End Class
