' Rows are built in pairs from a settings collection, with one row per copy range, written as
' "printer/tray" text. Setting Schachteinstellungen clears and rebuilds every row. Setting
' ExemplareGewählt stores the chosen copy count and reassigns the same settings, so the rows are
' rebuilt. The CellPainting handler then compares each row's starting copy with that count.
Option Compare Text

Imports System.Windows.Forms

''' <summary>
''' Zeigt je Exemplarbereich den Drucker und Schacht für die erste und die weiteren Seiten an.
''' </summary>
Public Class clsDruckerSchachtGridView
    Inherits System.Windows.Forms.DataGridView

    Private objSI As clsFormVorlageSchachtSteuerung
    Private intExemplare As Integer
    Friend WithEvents VonExemplar As New System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BisExemplar As New System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DruckerErsteSeite As New System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DruckerWeitereSeiten As New System.Windows.Forms.DataGridViewTextBoxColumn

    Public WriteOnly Property ExemplareGewählt As Integer
        Set(ByVal value As Integer)
            intExemplare = value
            ' Reassigning the current settings rebuilds the rows so that the repaint applies the
            ' new count.
            Schachteinstellungen = objSI
        End Set
    End Property

    Public Property Schachteinstellungen As clsFormVorlageSchachtSteuerung
        Get
            Return objSI
        End Get
        Set(ByVal value As clsFormVorlageSchachtSteuerung)
            objSI = value
            Rows.Clear()
            If Not IsNothing(value) Then
                ' Items come in pairs starting at index 1, with the first-page setting followed by
                ' the further-pages setting. For example, Count 4 gives one row from items 1 and 2
                ' and another from items 3 and 4.
                For i As Integer = 1 To objSI.Count Step 2
                    Dim objErsteSeite As clsExemplarSchachtSteuerung = objSI(i)
                    Dim objWeitereSeiten As clsExemplarSchachtSteuerung = objSI(i + 1)
                    Rows.Add(New Object() {objErsteSeite.VonExemplar, objErsteSeite.BisExemplar, objErsteSeite.Druckername & "/" & objErsteSeite.Schacht.SchachtName, objWeitereSeiten.Druckername & "/" & objWeitereSeiten.Schacht.SchachtName})
                Next
            End If
        End Set
    End Property

    Public Sub Anzeigen(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Me.CellPainting
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Column 0 holds the starting copy. With 2 copies chosen, rows starting at copy 1 or 2
        ' paint black and a row starting at 3 paints grey.
        If Rows(e.RowIndex).Cells(0).Value <= intExemplare Then
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        Else
            e.CellStyle.ForeColor = System.Drawing.Color.Gray
        End If
        ' The tooltips repeat the full printer/tray text of both printer columns.
        Rows(e.RowIndex).Cells(2).ToolTipText = CStr(Rows(e.RowIndex).Cells(2).Value)
        Rows(e.RowIndex).Cells(3).ToolTipText = CStr(Rows(e.RowIndex).Cells(3).Value)
    End Sub
End Class
