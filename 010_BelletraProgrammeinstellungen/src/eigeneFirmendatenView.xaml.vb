' Backs the view for the company's own data. It has two buttons: one explains the creditor
' identifier field, and the other turns the address fields into a sender line for the print
' settings. The sender button checks name, street, town and postal code in that order and joins
' them into one line of at most 70 characters. After confirmation it stores that line in the
' Absender column of Auftrag_Formular_Neu. The view model has no members.
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen


Public Class eigeneFirmendatenView
    Inherits VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Only shows a fixed explanation of the SEPA creditor identifier field. No data is read or
    ''' changed.
    ''' </summary>
    Sub btnIdentifierInfo_Clicked(sender As Object, e As RoutedEventArgs) Handles btnIdentifierInfo.Click
        MsgBox("Dieses Feld speichert Ihren Identifikationsschlüssel für das internationale Zahlungssystem SEPA." & System.Environment.NewLine & _
               "Sollten sie dieses Feld nicht versorgen, ist die Erstellung einer SEPA-Zahlungsdatei für Lastschriften nicht möglich." & System.Environment.NewLine & _
               "Ihren persönlichen 'Creditor Identifier' erhalten sie auf Anfrage von der Deutschen Bundesbank." & System.Environment.NewLine & System.Environment.NewLine & _
               "https://extranet.bundesbank.de/scp/", MsgBoxStyle.Information, "Kreditor Identifikationsnummer (Creditor Identifier)")
    End Sub


    Private Sub VorgabeViewContentControl_Loaded(sender As Object, e As RoutedEventArgs)
        If Me.DataContext IsNot Nothing Then
            Dim objViewModel As eigeneFirmendatenViewModel
            objViewModel = TryCast(Me.DataContext, eigeneFirmendatenViewModel)
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first empty field and reports it. The fields are checked in the order name,
    ''' street, town, postal code.
    ''' </summary>
    Private Sub btnDrkeSettings_Click(sender As Object, e As RoutedEventArgs)

        With Me
            'Firmenname prüfen
            If UtilString.IsStringLeer(.txtName.Text) Then
                EvrovanWpfMsgBox.ShowSimple("Es wurde kein Firmenname (Bezeichnung 1) eingetragen.", "", "OK")
                Return
            End If

            'Strasse prüfen
            If UtilString.IsStringLeer(.txtStrasse.Text) Then
                EvrovanWpfMsgBox.ShowSimple("Es wurde keine Strasse eingetragen.", "", "OK")
                Return
            End If

            'Ort prüfen
            If UtilString.IsStringLeer(.txtOrt.Text) Then
                EvrovanWpfMsgBox.ShowSimple("Es wurde kein Ort eingetragen.", "", "OK")
                Return
            End If

            'PLZ prüfen
            If UtilString.IsStringLeer(.txtPLZ.Text) Then
                EvrovanWpfMsgBox.ShowSimple("Es wurde keine Postleitzahl eingetragen.", "", "OK")
                Return
            End If

            'Absenderline zusammenbauen
            Dim AbsenderLine As String

            ' The line is built as "Name - Strasse - PLZ Ort". For example, 10, 12, 5 and 6
            ' characters give 10+3+12+3+5+1+6 = 40 characters.
            AbsenderLine = String.Format("{0} - {1} - {2} {3}",
                                         .txtName.Text,
                                         .txtStrasse.Text,
                                         .txtPLZ.Text,
                                         .txtOrt.Text)

            'Zeichenanzahl prüfen
            If AbsenderLine.Length > 70 Then
                EvrovanWpfMsgBox.ShowSimple(String.Format("Der zusammengesetzte Adresszeile darf maximal 70 Zeichen lang sein.{0}{1}{2}Länge:{3}",
                                                      System.Environment.NewLine,
                                                      AbsenderLine,
                                                      System.Environment.NewLine,
                                                      AbsenderLine.Length.ToString), "", "OK")
                Return
            End If

            ' Only the first button ("Absenderzeile eintragen") writes the line. Abbrechen ends
            ' the method without changes.
            If EvrovanWpfMsgBox.ShowSimple(String.Format("Soll folgende Adresse als globale Absender-Zeile in den Druckeinstellungen hinterlegt werden?{0}{1}{2}",
                                                         System.Environment.NewLine,
                                                         System.Environment.NewLine,
                                                         AbsenderLine),
                                           "Absenderzeile festlegen",
                                           "Absenderzeile eintragen",
                                           "Abbrechen",
                                           EvrovanWpfMsgBox.FocusedButton.withoutFocus,
                                           EvrovanWpfMsgBox.MsgBoxStyle.Hinweis) = EvrovanWpfMsgBox.MsgBoxResult.MsgBoxButton1 Then

                Dim objCommand As SqlCommand
                objCommand = SQLConnect.GetSqlCon.CreateCommand

                ' The UPDATE has no WHERE clause, so every form row gets the same sender line. The
                ' text is passed as a parameter, so it is sent as a value and not as part of the
                ' SQL.
                objCommand.CommandText = "Update Auftrag_Formular_Neu " &
                                         "SET Absender=@Absender"
                objCommand.Parameters.Add("@Absender", SqlDbType.NVarChar, 70).Value = AbsenderLine
                objCommand.ExecuteNonQuery()

                EvrovanWpfMsgBox.ShowSimple("Absenderzeile wurde eingetragen", "", "OK")
            End If

        End With

    End Sub
End Class

''' <summary>
''' Has no members. It only gives the view a typed DataContext class.
''' </summary>
Public Class eigeneFirmendatenViewModel
    Inherits ViewModelNotifyPropertyChanged


End Class
