' Hosts three sub-forms in holder controls: a target/actual view, a selection form and a
' booked-times view. LoadSollist fills the target/actual view for an employee and date, remembers
' the employee number and shows all bookings for that date. BuchungenAnzeigen reuses the
' remembered number and does nothing until a load has stored one.
Imports System.Data.OleDb
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.datenzugriff.zeiterfassung


Public Class ZeitErfSollIstMain
    Private frmSollIst As ZeitErfSollIst = New ZeitErfSollIst(Me)
    Private frmSollIstAuswahl As ZeitErfSollIstAuswahl
    Private frmSollIstGebZeiten As ZeitErfSollIstGebZeiten = New ZeitErfSollIstGebZeiten
    Private frmZeiterfMain As ZeitErfMain
    ''' <summary>
    ''' -1 means no employee has been loaded yet.
    ''' </summary>
    Private intMitarbeiter As Integer = -1

    Public Sub New(_ZeiterfMain As ZeitErfMain)
        MyBase.New()


        InitializeComponent()
        frmZeiterfMain = _ZeiterfMain
    End Sub

    Private Sub ZeitErfSollIstMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Receives this host and the main form passed to the constructor.
        frmSollIstAuswahl = New ZeitErfSollIstAuswahl(Me, frmZeiterfMain)
        SFHSollIst.SubForm = frmSollIst
        SFHAuswahl.SubForm = frmSollIstAuswahl
        SFHgebZeiten.SubForm = frmSollIstGebZeiten
    End Sub

    Public Sub LoadSollist(adrNr As Integer, adrGr As Integer, Datum As Date)
        Cursor.Current = Cursors.WaitCursor
        Try
            frmSollIst.LoadSollIst(adrNr, adrGr, Datum, False, True)
            ' Set only after LoadSollIst returns, so an exception there keeps the previous
            ' employee.
            intMitarbeiter = adrNr
            frmSollIstGebZeiten.BuchungenAnzeigenAlle(Datum, intMitarbeiter)

        Catch ex As Exception

        Finally
            ' Runs even on error, restoring the default cursor.
            Cursor.Current = Nothing
        End Try

    End Sub

    Public Sub BuchungenAnzeigen(datum As Date)
        If intMitarbeiter > -1 And IsDate(datum) Then
            frmSollIstGebZeiten.BuchungenAnzeigen(datum, intMitarbeiter)
        End If

    End Sub

    Private Sub ZeitErfSollIstMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub


    Private Sub ZeitErfSollIstMain_FormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

End Class

Public Class ZeiteErfKSTtoCMB
    Public Property KostenStelle As String
    Public Property Bezeichnung As String
End Class
