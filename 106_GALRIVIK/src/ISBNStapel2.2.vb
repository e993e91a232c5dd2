' Part of a form that gathers articles in a grid and enters them, holding the lookup state, status
' texts and flags its other parts share. Processing counts as finished once no row's Status still
' shows the fetching text.
Option Explicit On

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports System.Security
Imports System.Security.Cryptography
Imports System.IO.IsolatedStorage
Imports Quatero.Controls

Partial Public Class ISBNStapel2
    Inherits LightForm

    Private objxml As New clsXML
    Dim listArtikel As New List(Of clsStapelArtikel)
    Private colEAN As New clsArtikelEANCollection
    Dim objEAN As New clsEAN
    Dim calcRowCount As New DEL_SetAnzahl(AddressOf ShowRowCount)
    Private strNichtGefundenText As String = "nicht gefunden bei "
    Private strWurdeGeladenText As String = "geladen von "
    Private strWirdAbgerufenText As String = "wird abgerufen"
    Private blnBeimBlenden As Boolean = False
    Private strTMPISBN As String = ""
    Private blnLockKOEBestellzeichen As Boolean = False
    Private blnMitListLOad As Boolean = False
    Private ChangeAufrufen As Boolean = True
    Private einheitsVerlag As Boolean = False
    Private erstesladen As Boolean = True
    Private firstIsbnCheck As Boolean = True
    Private noValueChanged As Boolean = True


    ''' <summary>
    ''' Scans every row, and any Status containing the fetching text means work is still pending. An
    ''' error while reading, such as an empty Status cell, also gives False, so callers wait rather
    ''' than go on.
    ''' </summary>
    Private ReadOnly Property isAllesVerarbeitet() As Boolean
        Get
            Try
                For i As Integer = 0 To grdArtikel.Rows.Count - 1
                    If grdArtikel.Rows(i).Cells("Status").Value.ToString.Contains("wird abgerufen") Then
                        Return False
                    End If
                Next
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Get
    End Property

    Public Sub New(ByRef mainform As Artikel_Suchen, utils As clsUtils)

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.mainform = mainform
        Me.objUtil = utils

    End Sub

    Private Sub cmdEintragen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEintragen.Click
        Me.werteGeladen = False
        Me.ArtikelEintragen()
        Me.grdArtikel.Refresh()
        ' Resets the database choice to the first list entry, which needs the list to hold at
        ' least one item.
        Me.cmb_Datenbank.Text = CStr(cmb_Datenbank.Items(0))

    End Sub

End Class
