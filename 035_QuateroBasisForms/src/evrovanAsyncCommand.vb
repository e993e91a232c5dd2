' Shows a wait dialog while a SqlCommand runs asynchronously through BeginExecuteNonQuery, and
' reports the outcome to the caller through delegates it registers: finished, error and cancel.
' The caller assigns Connection, then Command, and optionally AutoStatistikKey, then calls
' StartQuery. HandleCallback runs off the UI thread and sends all text updates back through
' Invoke. blnAktiv is the shared flag that blocks a second start and refuses to close the form
' while a query runs. An average runtime kept in the registry under AutoStatistikKey drives the
' percent-done estimate shown by the timer.
Imports System.Data.SqlClient
Imports Quatero.Basis.Registry

Public Class evrovanAsyncCommand

#Region "Delegates"
    Public Delegate Sub QueryFinished()
    Public Delegate Sub CancelQuery()
    Private Delegate Sub DisplayInfoDelegate(ByVal Text As String)
    Public Delegate Sub QueryError()
    Public Delegate Sub CancelCommand()
#End Region

#Region "Members"
    Private objAsyncCon As SqlConnection
    Private objCommand As SqlCommand
    Private blnAktiv As Boolean
    Private delQueryFinished As QueryFinished
    Private delQueryCancel As CancelQuery
    Private delCancelCommand As CancelCommand
    ''' <summary>
    ''' Direction of the bouncing animation: positive moves right, negative moves left.
    ''' </summary>
    Private intLaufRichtung As Int16
    ''' <summary>
    ''' Reset by StartQuery and SetStartZeit; both the elapsed-time display and the saved runtime
    ''' average are measured from it.
    ''' </summary>
    Private datStartZeit As Date = Now
    Private delQueryError As QueryError
    Private strNameAutoStatistik As String
    ''' <summary>
    ''' Number of runs and their average in seconds, loaded from the registry; an average of zero
    ''' turns off the percent display.
    ''' </summary>
    Private intAnzahlLZ As Integer
    Private dblSchnittSekunden As Double


#End Region

#Region "Funktionen und Prozeduren für Programmaufruf"

    Public Sub SetStartZeit()
        Me.datStartZeit = Now
    End Sub

    ''' <summary>
    ''' Set by every StartQuery call, even a rejected one; FormClosing reads it to decide whether to
    ''' close the command's connection.
    ''' </summary>
    Private Property m_ConnectionBeimBeendenSchliessen() As Boolean = False


    Public Sub CallCancelCommand()
    End Sub

    ''' <summary>
    ''' This is the default target of delQueryCancel. The flag is cleared before Close so that
    ''' FormClosing lets the form close.
    ''' </summary>
    Public Sub CancelQueryClick()
        If blnAktiv = True Then
            blnAktiv = False
            objCommand.Cancel()
            objCommand = Nothing
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clears the flag whether or not a query is running, so the close always goes through; the
    ''' command itself is not cancelled.
    ''' </summary>
    Public Sub CloseForm()
        blnAktiv = False
        objCommand = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the default cancel handler that the constructor assigns.
    ''' </summary>
    Public Sub CallBackCancelQuery(ByVal A As CancelQuery)
        delQueryCancel = A
    End Sub

    Public Sub CallBackQueryFinished(ByVal A As QueryFinished)
        delQueryFinished = A
    End Sub

    Public Sub CallBackQueryError(ByVal A As QueryError)
        delQueryError = A
    End Sub


    Public Function QueryLäuft() As Boolean
        Return blnAktiv
    End Function

    Public Property Command() As SqlCommand
        Get
            Return objCommand
        End Get
        Set(ByVal Value As SqlCommand)
            ' Attaches whatever connection is set at this moment, so assign Connection first;
            ' StartQuery attaches it again anyway.
            objCommand = Value
            objCommand.Connection = objAsyncCon
        End Set
    End Property

    Public Sub DisplayStatus(ByVal Text As String)
        strInfoText.Text = Text
    End Sub

    Public Sub DisplayResults(ByVal Text As String)
        ' An empty text, or the text built from a row count of -1, blanks the label instead of
        ' showing it.
        If Not IsNothing(Text) AndAlso Text <> "" AndAlso Text <> "-1 rows affected." Then
            strInfoText.Text = Text
        Else
            strInfoText.Text = ""
        End If
    End Sub

#Region "Funktion die Laufzeit speichert und diese Anzeigt."

    Public Property AutoStatistikKey() As String
        Get
            Return strNameAutoStatistik
        End Get
        Set(ByVal value As String)
            strNameAutoStatistik = value
            ' Loads the stored average right away, so the timer can show a percentage from the
            ' start.
            LoadLaufzeit()
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when no key is set. The stored value has the form "average;count" and
    ''' defaults to "0;0". If the second part is missing, the index error is caught and both values
    ''' reset to zero.
    ''' </summary>
    Private Function LoadLaufzeit()
        If strNameAutoStatistik = "" Then Return False
        Dim strSchnittZeiten As String = RegistryStr.GetSetting(RegistrySection.PersonalSettings, strNameAutoStatistik, "0;0")
        Dim arrStatistik() As String = Split(strSchnittZeiten, ";")
        Try
            dblSchnittSekunden = Val(arrStatistik(0))
            intAnzahlLZ = Val(arrStatistik(1))
        Catch ex As Exception
            intAnzahlLZ = 0
            dblSchnittSekunden = 0
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reloads the stored values first, then folds the new runtime into a running mean. Example: an
    ''' average of 10 over 3 runs plus a 14 s run gives a count of 4 and (3*10+14)/4 = 11. Str
    ''' always writes a period as the decimal sign and Val reads one, so the saved value round-trips
    ''' whatever the culture.
    ''' </summary>
    Private Function SaveLaufzeit()
        If strNameAutoStatistik = "" Then Return False
        If LoadLaufzeit() Then
            Dim strNewAuto As String
            Dim LaufZeit As TimeSpan = Now.Subtract(datStartZeit)
            Try
                intAnzahlLZ += 1
                dblSchnittSekunden = (((intAnzahlLZ - 1) * dblSchnittSekunden) + LaufZeit.TotalSeconds) / intAnzahlLZ
            Catch ex As Exception
                intAnzahlLZ = 1
                dblSchnittSekunden = LaufZeit.TotalSeconds
            End Try
            strNewAuto = Str(dblSchnittSekunden) & ";" & Str(intAnzahlLZ)
            Debug.Print("SaveLaufzeit " & strNewAuto)
            RegistryStr.SaveSetting(RegistrySection.PersonalSettings, strNameAutoStatistik, strNewAuto)
        End If
        Return True

    End Function

#End Region

    ''' <summary>
    ''' Receives the command as AsyncState, passed in by StartQuery. EndExecuteNonQuery throws any
    ''' query failure or cancellation here, which sends control to the error branch.
    ''' </summary>
    Private Sub HandleCallback(ByVal result As IAsyncResult)

        Try
            Try
                Dim comm As SqlCommand = DirectCast(result.AsyncState, SqlCommand)
                Dim rowCount As Integer = comm.EndExecuteNonQuery(result)
                Dim c As String = " rows affected."
                ' For example, 1 gives "1 row affected." and 5 gives "5 rows affected.".
                If rowCount = 1 Then c = " row affected."
                c = rowCount & c
                Dim myDisplayInfo As New DisplayInfoDelegate(AddressOf Me.DisplayResults)
                Me.Invoke(myDisplayInfo, New Object() {c})

                ' Cleared before the finished delegate runs, so a handler that closes the form is
                ' not blocked by FormClosing.
                blnAktiv = False
                SaveLaufzeit()
                delQueryFinished.Invoke()

            Catch ex As Exception
                ' Any failure in the Invoke call is swallowed, so the error delegate in Finally
                ' still fires.
                Try
                    Me.Invoke(New DisplayInfoDelegate(AddressOf Me.DisplayResults), New Object() {String.Format("Fehler: {0}", ex.Message)})
                    Debug.Print(ex.Message)
                Catch ex1 As Exception
                Finally
                    If Not delQueryError Is Nothing Then
                        delQueryError.Invoke()
                    End If
                End Try
            End Try
        Finally
            ' Clears the flag on every path, including when the error handling throws.
            blnAktiv = False
        End Try
    End Sub

    Public Property Connection() As SqlConnection
        Get
            Return objAsyncCon
        End Get
        Set(ByVal Value As SqlConnection)
            objAsyncCon = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Uses a default message, shows the dialog and leaves the connection open on close.
    ''' </summary>
    Public Sub StartQuery()
        StartQuery("Berechnung läuft...", True, False)
    End Sub

    Public Sub StartQuery(ByVal MeldungsText As String, Optional ByVal MitMeldungsFenster As Boolean = True, Optional ByVal ConnectionBeimBeendenSchliessen As Boolean = False)

        m_ConnectionBeimBeendenSchliessen = ConnectionBeimBeendenSchliessen
        ' A second start while a query is running is rejected with a message.
        If blnAktiv Then
            MessageBox.Show(Me, "Abfrage bereits aktiv. Bitte warten...")
            Exit Sub
        End If
        Try
            Me.datStartZeit = Now

            ' Show raises Load, which lays out the overlay labels; when no dialog is wanted, the
            ' form is hidden again right after.
            Me.Show()
            DisplayResults("")
            DisplayStatus("Verbindung zur Datenbank wird hergestellt...")
            objCommand.Connection = objAsyncCon
            DisplayStatus(MeldungsText)
            If Not MitMeldungsFenster Then Me.Hide()
            blnAktiv = True
            Dim cb As New AsyncCallback(AddressOf HandleCallback)
            objCommand.BeginExecuteNonQuery(cb, objCommand)
        Catch ex As Exception
            blnAktiv = False
            DisplayStatus(String.Format("Ready (last error: {0})", ex.Message))
        End Try


    End Sub

#Region "Form Ereignisse"
    ''' <summary>
    ''' Refuses to close while a query runs; once it has finished, the command's connection is
    ''' closed only if StartQuery asked for it and the connection is open.
    ''' </summary>
    Private Sub frmWartenDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnAktiv Then
            MessageBox.Show(Me, "Die Berechnung läuft...Bitte warten...")
            e.Cancel = True
        Else
            If m_ConnectionBeimBeendenSchliessen Then
                If Not objCommand Is Nothing AndAlso objCommand.Connection.State = ConnectionState.Open Then
                    objCommand.Connection.Close()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Making the labels children of the picture box lets their transparent background show the
    ''' picture instead of the form.
    ''' </summary>
    Private Sub evrovanAsyncCommand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        strInfoText.Parent = Me.PictureBox1
        strInfoText.BackColor = Color.Transparent

        strVerstricheneZeit.Parent = Me.PictureBox1
        strVerstricheneZeit.BackColor = Color.Transparent

        AnzeigeProzErledigt.Parent = Me.PictureBox1
        AnzeigeProzErledigt.BackColor = Color.Transparent


        LaufBox.Parent = PanelLaufBox
        PanelLaufBox.Parent = Me.PictureBox1
        PanelLaufBox.BackColor = Color.Transparent
        intLaufRichtung = 1

        LaufBox.Left = PanelLaufBox.Left
        LaufLinks.Left = LaufBox.Left
        LaufLinks.Top = LaufBox.Top
        LaufRechts.Left = LaufBox.Left
        LaufRechts.Top = LaufBox.Top
        LaufLinks.Parent = PanelLaufBox
        LaufRechts.Parent = PanelLaufBox
        LaufBox.Visible = False
        LaufLinks.Visible = False
        PanelLaufBox.Height = LaufBox.Height

    End Sub

    ''' <summary>
    ''' Moves the box 5 px per tick. It turns back when a third of its width would pass the right
    ''' edge, or half its width has passed the left edge. Example for the percentage: with a 20 s
    ''' average, 5 s elapsed shows "25%"; once the elapsed time exceeds the average, the label is
    ''' hidden.
    ''' </summary>
    Private Sub TimerLaufBox_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLaufBox.Tick
        If intLaufRichtung > 0 Then
            If LaufRechts.Visible = False Then
                LaufRechts.Visible = True
                LaufLinks.Visible = False
            End If
            If LaufBox.Left + LaufBox.Width / 3 <= PanelLaufBox.Width Then
                LaufBox.Left = LaufBox.Left + 5
                LaufRechts.Left = LaufBox.Left

            Else
                intLaufRichtung = -1
            End If
        Else
            If LaufLinks.Visible = False Then
                LaufLinks.Visible = True
                LaufRechts.Visible = False
            End If
            If LaufBox.Left + LaufBox.Width / 2 > 0 Then
                LaufBox.Left = LaufBox.Left - 5
                LaufLinks.Left = LaufBox.Left
            Else
                intLaufRichtung = 1
            End If
        End If
        Dim Laufzeit As TimeSpan = Now.Subtract(datStartZeit)
        If strVerstricheneZeit.Visible Then
            ' Shows only the hours component, so the display wraps after 24 hours.
            strVerstricheneZeit.Text = String.Format("{0:00}:{1:00}:{2:00}", Laufzeit.Hours, Laufzeit.Minutes, Laufzeit.Seconds)
        End If

        If dblSchnittSekunden > 0 Then
            If Laufzeit.TotalSeconds > dblSchnittSekunden Then
                AnzeigeProzErledigt.Visible = False
            Else
                If AnzeigeProzErledigt.Visible = False Then AnzeigeProzErledigt.Visible = True
                Debug.Print("Schnittsekunden " & dblSchnittSekunden)
                AnzeigeProzErledigt.Text = Format(Laufzeit.TotalSeconds / dblSchnittSekunden, "0%")
            End If
        End If
    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
        ' Calls whatever cancel handler is registered, which by default is CancelQueryClick.
        delQueryCancel.Invoke()
    End Sub

#End Region

    ''' <summary>
    ''' Sets default delegates so the cancel button works before the caller registers its own
    ''' handler.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        delQueryCancel = AddressOf CancelQueryClick
        delCancelCommand = AddressOf CallCancelCommand
    End Sub

End Class
