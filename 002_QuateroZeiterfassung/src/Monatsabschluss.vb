' Declares the controls and working state of a Windows Forms form derived from EvrovanForm, as one
' part of a partial class marked as designer-generated. The controls include text boxes and
' labels, two group boxes, three table layout panels, a data grid with four text columns and two
' BackgroundWorker components. A region below them holds private state: a wait dialog, an
' asynchronous command object, three delegates of one type, two month values, a long set of string
' fields, a DataTable and a ZeitErfMain reference. None of the members here holds logic, and every
' field keeps its type's default until other code assigns it.
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Monatsabschluss
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from code in the same assembly and lets
    ''' methods attach to its events through Handles clauses; assigning a new instance to the field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtUrlaubNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel69 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel74 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtFeiertag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblFeiertag As Quatero.Controls.evrovanLabel
    Friend WithEvents txtSonntag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSonntag As Quatero.Controls.evrovanLabel
    Friend WithEvents txtSamstag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSamstage As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel70 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel72 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox5 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbÜ1 As Quatero.Controls.evrovanLabel
    ''' <summary>
    ''' Each BackgroundWorker runs its DoWork handler on a thread-pool thread, while ProgressChanged
    ''' and RunWorkerCompleted are raised through the synchronization context captured by
    ''' RunWorkerAsync, so controls should be updated in those events rather than in DoWork.
    ''' </summary>
    Friend WithEvents BWLoadMonatsZahlen As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWLoadGesamtUebersicht As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbÜ6 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtÜ6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ü6StMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel77 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel78 As Quatero.Controls.evrovanLabel
    Friend WithEvents lbÜ5 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtÜ5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ü5StMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel73 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel75 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox6 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents dgrvAusloese As Quatero.Controls.EvrovanDataGridView
    ''' <summary>
    ''' These four text columns belong to dgrvAusloese; the order shown on screen follows the grid's
    ''' column collection and DisplayIndex, not the order of these declarations.
    ''' </summary>
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anzahl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gesamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtUrlaubManTage As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUeStdManTage As Quatero.Controls.EvrovanTextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel

#Region " Variable "

    Private objWaitDialog As ImExportWarteFeld

    Private objAsyncQryAbschluss As evrovanAsyncCommand

    ''' <summary>
    ''' All three fields share the delegate type MonatsabschlussErgAnz, so one method with that
    ''' signature can be stored in any of them; each stays Nothing until assigned, and invoking it
    ''' while Nothing throws NullReferenceException.
    ''' </summary>
    Private delAbschlussErfolgreich As MonatsabschlussErgAnz
    Private delAbschlussError As MonatsabschlussErgAnz
    Private delAbschlussCancel As MonatsabschlussErgAnz

    ''' <summary>
    ''' Vormonat is a String while Monat is an Integer, so comparing or combining the two needs an
    ''' explicit conversion; Monat holds 0 until it is set.
    ''' </summary>
    Private Vormonat As String
    Private Monat As Integer

    ''' <summary>
    ''' Dim at class level declares Private instance fields; each of these strings starts as
    ''' Nothing, so calling a String method on one before it is assigned throws.
    ''' </summary>
    Dim zvTxtSollAZ As String
    Dim zvTxtÜ1 As String
    Dim zvTxtÜ2 As String
    Dim zvTxtÜ3 As String
    Dim zvTxtÜ4 As String
    Dim zvTxtÜ5 As String
    Dim zvTxtÜ6 As String
    Dim zvLblÜ1 As String
    Dim zvLblÜ2 As String
    Dim zvLblÜ3 As String
    Dim zvLblÜ4 As String
    Dim zvLblÜ5 As String
    Dim zvLblÜ6 As String
    Dim zvÜ1StMulti As String
    Dim zvÜ2StMulti As String
    Dim zvÜ3StMulti As String
    Dim zvÜ4StMulti As String
    Dim zvÜ5StMulti As String
    Dim zvÜ6StMulti As String
    Dim zvTxtÜberstunden As String
    Dim zvTxtIstAZ As String
    Dim zvTxtNormalstunden As String
    Dim zvTxtUrlaub As String
    Dim zvTxtKrank As String
    Dim zvTxtZeitAusgleich As String
    Dim zvTxtZeitAusgleich2 As String
    Dim zvTxtAuszuZahlÜbStunden As String
    Dim zvTxtLeistungsstunden As String
    Dim zvTxtLeistungsstunden2 As String
    Dim zvTxtZeitKonto As String
    Dim zvtxtSollarbeitszeit2 As String
    Dim zvTxtFeiertag As String
    Dim zvTxtSamstag As String
    Dim zvTxtSonntag As String
    Dim zvTxtUrlaubVM As String
    Dim zvTxtUrlaubAM As String
    Dim zvTxtUrlaubNeu As String
    Dim zvTxtUrlaubÜ As String
    Dim zvtxtUrlaubMan As String
    Dim zvlbUrlaubAÜ As String
    Dim zvlblUrlaub As String
    Dim zvlbUrlaubNÜ As String
    Dim zvTxtKrankVM As String
    Dim zvTxtKrankAM As String
    Dim zvTxtKrankÜ As String
    Dim zvlbKrankAÜ As String
    Dim zvlbKrank As String
    Dim zvlbKrankNÜ As String
    Dim zvTxtÜStdVM As String
    Dim zvTxtBezÜStd As String
    Dim zvtxtÜStdMan As String
    Dim zvTxtgenZeitAG As String
    Dim zvTxtÜStdAM As String
    Dim zvTxtÜStdNÜ As String

    ''' <summary>
    ''' zvDtAusloese is Nothing until a table is assigned, so reading its Rows or binding it before
    ''' then throws.
    ''' </summary>
    Dim zvDtAusloese As DataTable
    ''' <summary>
    ''' Holds a ZeitErfMain reference that is Nothing until assigned, so any call through it must
    ''' come after that assignment.
    ''' </summary>
    Dim frmZeiterfMain As ZeitErfMain

#End Region

End Class
