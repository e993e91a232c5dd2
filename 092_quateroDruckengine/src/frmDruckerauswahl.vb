''' <summary>
''' The printer dialog before a print: the number of copies, whether only the current page is
''' printed, and whether the trays handed in (Schacht/Schachteinstellungen) or the template's own
''' settings are used. The choice comes back through the OK events; closing it otherwise raises
''' CancelDruckerauswahl.
''' </summary>
Public Class frmDruckerauswahl
    Inherits Form

    ''' <summary>
    ''' Raised by Drucken with the tray settings last assigned through Schacht or
    ''' Schachteinstellungen, together with the copies and page limits.
    ''' </summary>
    Public Event OKDruckerauswahl(ByVal D As clsBaseDruckerSchacht, ByVal Eingrenzung As clsDruckEingrenzungen)
    Public Event OKDruckerAusVorlage(ByVal Eingrenzung As clsDruckEingrenzungen)
    Public Event CancelDruckerauswahl()

    ''' <summary>
    ''' The number of copies runs from 1 to 99 and becomes the first argument of
    ''' clsDruckEingrenzungen.
    ''' </summary>
    Friend WithEvents AnzahlExemplare As New NumericUpDown With {.Minimum = 1, .Maximum = 99, .Value = 1, .Location = New Point(12, 12)}
    Friend WithEvents blnAktuelleSeite As New CheckBox With {.Text = "Nur aktuelle Seite", .Location = New Point(12, 44), .AutoSize = True}
    Friend WithEvents cmdOK As New Button With {.Text = "Drucken", .Location = New Point(12, 76)}
    Friend WithEvents cmdVorlage As New Button With {.Text = "Drucker aus Vorlage", .Location = New Point(96, 76), .AutoSize = True}
    Friend WithEvents cmdAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(230, 76)}

    Private objSchacht As clsFormVorlageSchachtSteuerung
    ''' <summary>
    ''' Set before Close by either OK button, so FormClosed knows a choice was made and does not
    ''' also raise CancelDruckerauswahl.
    ''' </summary>
    Private blnGewählt As Boolean

    Public Sub New()
        Text = "Drucker wählen"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(320, 112)
        Controls.AddRange(New Control() {AnzahlExemplare, blnAktuelleSeite, cmdOK, cmdVorlage, cmdAbbrechen})
        AcceptButton = cmdOK
        CancelButton = cmdAbbrechen
    End Sub

    ''' <summary>
    ''' Schacht and Schachteinstellungen both store into objSchacht, so whichever is set last is
    ''' handed out; the Drucken argument is not read.
    ''' </summary>
    Public WriteOnly Property Schacht(ByVal Drucken As Boolean) As clsFormVorlageSchachtSteuerung
        Set(value As clsFormVorlageSchachtSteuerung)
            objSchacht = value
        End Set
    End Property

    Public WriteOnly Property Schachteinstellungen(ByVal Drucken As Boolean) As clsFormVorlageSchachtSteuerung
        Set(value As clsFormVorlageSchachtSteuerung)
            objSchacht = value
        End Set
    End Property

    Private Function Eingrenzung() As clsDruckEingrenzungen
        ' Only the copy count and the current-page flag come from the dialog; the other arguments
        ' are fixed.
        Return New clsDruckEingrenzungen(CInt(AnzahlExemplare.Value), 1, 999999, 1, 999999, False, False, blnAktuelleSeite.Checked)
    End Function

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        blnGewählt = True
        ' The tray settings are wrapped in a new clsBaseDruckerSchacht, so objSchacht may still be
        ' Nothing here if neither property was set.
        RaiseEvent OKDruckerauswahl(New clsBaseDruckerSchacht With {.Schachteinstellungen = objSchacht}, Eingrenzung())
        Close()
    End Sub

    Private Sub cmdVorlage_Click(sender As Object, e As EventArgs) Handles cmdVorlage.Click
        blnGewählt = True
        RaiseEvent OKDruckerAusVorlage(Eingrenzung())
        Close()
    End Sub

    Private Sub cmdAbbrechen_Click(sender As Object, e As EventArgs) Handles cmdAbbrechen.Click
        ' Closing without setting blnGewählt makes FormClosed raise CancelDruckerauswahl. Esc,
        ' through CancelButton, and the window's close box end up there too.
        Close()
    End Sub

    Private Sub frmDruckerauswahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not blnGewählt Then RaiseEvent CancelDruckerauswahl()
    End Sub

End Class
