' Binds a text box to a stored setting and converts between the stored raw string and a display
' format. LoadVorgabewert fills a missing default and info text from the key's VorgabeDefinition.
' When VorgabeLoadAndSaveValues is set, it then reads the value from the global settings, the
' combined global/local store or the registry, depending on VorgabeTyp, and passes it through
' GetFormatted. SaveVorgabewert passes Text through GetUnformatted and writes it to the same
' store. GetFormatted remembers the raw loaded value, and GetUnformatted falls back to it when the
' entered text cannot be converted, so LoadVorgabewert must run before saving for that fallback to
' hold a value.
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables


''' <summary>
''' WPF Textbox mit integrierter Schnittstelle für die Vorgabe-Logik
''' </summary>
Public Class VorgabeWpfTextBox
    Inherits EvrovanTextBox
    Implements IVorgabeWpfControl

    ''' <summary>
    ''' Bei der Einstellung VorgabeWpfInputFormat wird eine Validierung des eingegebenen Werts durchgeführt. 
    ''' Der eingegebene Wert wird also mit dem erwarteten Datenformat abgeglichen und bei Eingabefehlern wird 
    ''' auf den letzten (validen) Wert entsprechend zurückgesetzt.
    ''' </summary>
    Public Property VorgabeInputFormat As VorgabeWpfInputFormat

    ''' <summary>
    ''' Bei der Einstellung VorgabeInputFormatShowValidationMsgBox wird ein Hinweis angezeigt, 
    ''' wenn Format-Eingabefehler korrigiert wurden.
    ''' </summary>
    Public Property VorgabeInputFormatShowValidationMsgBox As Boolean

    ''' <summary>
    ''' Information, ob die Werte geladen und gespeichert werden sollen (Default = True)
    ''' </summary>
    Public Property VorgabeLoadAndSaveValues As Boolean

    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey
    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeControlHelper.VorgabeSearchMarkerVisible
        End Get
        Set(value As Boolean)
            _VorgabeControlHelper.VorgabeSearchMarkerVisible = value
        End Set
    End Property

    Private _VorgabeControlHelper As VorgabeWpfControlHelper
    ''' <summary>
    ''' Kept from LoadVorgabewert so the validation message can name the field. It is Nothing until
    ''' a load with a non-empty key has run.
    ''' </summary>
    Private _VorgabeDefinition As VorgabeDefinition
    ''' <summary>
    ''' Raw value as last passed to GetFormatted, before formatting. It is what invalid input is
    ''' reset to and the value named in the validation message.
    ''' </summary>
    Private _LastVorgabeValue As String

    ''' <summary>
    ''' Defaults are no input format (text passes through unchanged both ways), no message box, and
    ''' loading and saving switched on.
    ''' </summary>
    Public Sub New()
        VorgabeInputFormat = VorgabeWpfInputFormat.Undefined
        VorgabeInputFormatShowValidationMsgBox = False
        VorgabeLoadAndSaveValues = True
        _VorgabeControlHelper = New VorgabeWpfControlHelper(Me)
    End Sub

    ''' <summary>
    ''' With an empty key nothing is read, yet the mouse handlers are still attached. Each call
    ''' attaches them again.
    ''' </summary>
    Public Sub LoadVorgabewert(MouseEnterEvent As Input.MouseEventHandler, MouseLeaveEvent As Input.MouseEventHandler) Implements IVorgabeWpfControl.LoadVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            _VorgabeDefinition = VorgabeDefinition.GetDefinition(VorgabeKey, VorgabeTyp, VorgabeRegistrySection)

            If VorgabeDefaultValue Is Nothing Then VorgabeDefaultValue = _VorgabeDefinition.VorgabeDefaultValue
            If VorgabeInfoText Is Nothing Then VorgabeInfoText = _VorgabeDefinition.VorgabeInfoText

            VorgabeInfoText = VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, VorgabeInfoText)

            ' When loading is switched off, the definition and info text are still resolved, but
            ' Text keeps whatever was set elsewhere.
            If VorgabeLoadAndSaveValues Then
                If VorgabeTyp = VorgabeType.GlobalValue Then
                    Me.Text = GetFormatted(VorgabeStr.GetVorgabewert(VorgabeKey, VorgabeDefaultValue))
                ElseIf VorgabeTyp = VorgabeType.BELLETRA_GlobalLocalValue Then
                    ' This store also receives the program ID, and the default is passed through
                    ' UtilString.NZ, unlike the other two paths.
                    Me.Text = GetFormatted(GlobalLocalVorgabe.GetSetting(GlobalVar.ProgID, VorgabeRegistrySection, VorgabeKey, UtilString.NZ(VorgabeDefaultValue)))
                Else
                    Me.Text = GetFormatted(RegistryStr.GetSetting(VorgabeRegistrySection, VorgabeKey, VorgabeDefaultValue))
                End If
            End If
        End If

        AddHandler Me.MouseEnter, MouseEnterEvent
        AddHandler Me.MouseLeave, MouseLeaveEvent
    End Sub

    Public Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert
        ' Saving needs both a key and VorgabeLoadAndSaveValues. The text is converted first, so an
        ' invalid entry can show a message box before anything is written.
        If UtilString.IsStringLeer(VorgabeKey) = False AndAlso VorgabeLoadAndSaveValues Then
            If VorgabeTyp = VorgabeType.GlobalValue Then
                VorgabeStr.SaveVorgabewert(VorgabeKey, GetUnformatted(Me.Text), VorgabeDefaultValue)
            ElseIf VorgabeTyp = VorgabeType.BELLETRA_GlobalLocalValue Then
                ' Unlike the other branches, no default value is passed to this store.
                GlobalLocalVorgabe.SubSaveSetting(GlobalVar.ProgID, VorgabeRegistrySection, VorgabeKey, GetUnformatted(Me.Text))
            Else
                RegistryStr.SaveSetting(VorgabeRegistrySection, VorgabeKey, GetUnformatted(Me.Text), VorgabeDefaultValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns a stored raw value into display text. The raw value is remembered before any change so
    ''' that a failed save can return to it. Formats without a case here, such as Undefined, return
    ''' the value unchanged.
    ''' </summary>
    Private Function GetFormatted(value As String) As String
        _LastVorgabeValue = value
        Select Case Me.VorgabeInputFormat
            Case VorgabeWpfInputFormat.Ganzzahl
                ' Fix drops the fraction toward zero, so a parsed 12.7 shows as '12' and -3.9 as
                ' '-3'.
                value = UtilInt.NZ(Fix(UtilDouble.NZ(value))).ToString

            Case VorgabeWpfInputFormat.Datum
                ' The patterns are fixed, so the day-month-year order does not depend on the
                ' user's culture.
                value = UtilDate.NZ(value).ToString("dd.MM.yyyy")

            Case VorgabeWpfInputFormat.DatumUndZeit
                value = UtilDate.NZ(value).ToString("dd.MM.yyyy HH:mm")

            Case VorgabeWpfInputFormat.Zeit
                value = UtilDate.NZ(value).ToString("HH:mm")

            Case VorgabeWpfInputFormat.Zeit_Sekunden
                value = UtilDate.NZ(value).ToString("HH:mm:ss")

            Case VorgabeWpfInputFormat.Betrag
                ' Currency always uses the German culture, so a parsed 1234.5 shows as '1.234,50
                ' €'.
                value = UtilDouble.NZ(value).ToString("C", New System.Globalization.CultureInfo("de-DE"))

            Case VorgabeWpfInputFormat.Prozent
                ' Whole percent only: 12.7 shows as '12%'.
                Dim db = Fix(UtilDouble.NZ(value))
                value = $"{db}%"

            Case VorgabeWpfInputFormat.Prozent_EineNachkommastelle
                Dim dbl = UtilDouble.NZ(value)
                ' '0.0' rounds to one place and uses the current culture's decimal separator, so
                ' 12.34 gives '12.3%' or '12,3%'.
                value = $"{dbl.ToString("0.0")}%"

            Case VorgabeWpfInputFormat.Prozent_ZweiNachkommastellen
                Dim dbl = UtilDouble.NZ(value)
                value = $"{dbl.ToString("0.00")}%"

            ' The patterns '0.0', '0.00' and '0.0000' round to that many places; for example,
            ' 2.345 with '0.0' gives '2.3'.
            Case VorgabeWpfInputFormat.Kommazahl_EineNachkommastellen
                Dim dbl = UtilDouble.NZ(value)
                value = dbl.ToString("0.0")

            Case VorgabeWpfInputFormat.Kommazahl_ZweiNachkommastellen
                Dim dbl = UtilDouble.NZ(value)
                value = dbl.ToString("0.00")

            Case VorgabeWpfInputFormat.Kommazahl_VierNachkommastellen
                Dim dbl = UtilDouble.NZ(value)
                value = dbl.ToString("0.0000")
        End Select

        Return value
    End Function

    ''' <summary>
    ''' Converts the edited text back to the raw form that is stored. Each format tries a VB
    ''' conversion, and on InvalidCastException the result falls back to _LastVorgabeValue and a
    ''' message is prepared. Other exception types are not caught here and reach the caller.
    ''' Undefined and other formats without a case return the text unchanged.
    ''' </summary>
    Private Function GetUnformatted(value As String) As String
        Dim isValid = True
        Dim validationMsg = ""

        Select Case Me.VorgabeInputFormat
            Case VorgabeWpfInputFormat.Ganzzahl
                Try
                    ' CInt rounds rather than truncating, unlike the Fix used for display, and
                    ' parses with the current culture.
                    value = CInt(value).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist keine Ganzzahl!"
                    ' The conversion failed before assigning, so value still held the typed text
                    ' when the message above was built.
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Datum
                Try
                    ' The date is reformatted to the same pattern GetFormatted uses, so what is
                    ' stored is the normalized display text, not the raw form originally loaded.
                    value = CDate(value).ToString("dd.MM.yyyy")
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist kein gültiges Datum!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.DatumUndZeit
                Try
                    value = CDate(value).ToString("dd.MM.yyyy HH:mm")
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist kein gültiger Datum/Zeit Wert!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Zeit
                Try
                    value = CDate(value).ToString("HH:mm")
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist keine gültige Zeit!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Zeit_Sekunden
                Try
                    value = CDate(value).ToString("HH:mm:ss")
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist keine gültige Zeit!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Betrag
                Try
                    ' The stored result is the plain number string produced by Double.ToString,
                    ' without the currency formatting shown in the field.
                    value = CDbl(value).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist kein gültiger Betrag!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Prozent
                Try
                    ' The percent sign is removed before converting, so '12%' is stored as '12'.
                    value = CInt(UtilString.NZ(value).Replace("%", "")).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist kein gültiger Prozentwert!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Prozent_EineNachkommastelle
                Try
                    ' The stored number keeps every digit CDbl parses; rounding to one place
                    ' happens only in the display.
                    value = CDbl(UtilString.NZ(value).Replace("%", "")).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist kein gültiger Prozentwert!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Prozent_ZweiNachkommastellen
                Try
                    value = CDbl(UtilString.NZ(value).Replace("%", "")).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist kein gültiger Prozentwert!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Kommazahl_EineNachkommastellen
                Try
                    value = CDbl(value).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist keine gültige Zahl mit Nachkommastelle!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Kommazahl_ZweiNachkommastellen
                Try
                    value = CDbl(value).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist keine gültige Zahl mit Nachkommastelle!"
                    value = _LastVorgabeValue
                End Try

            Case VorgabeWpfInputFormat.Kommazahl_VierNachkommastellen
                Try
                    value = CDbl(value).ToString
                Catch ex As InvalidCastException
                    isValid = False
                    validationMsg = $"Der eingegebene Wert '{UtilString.NZ(value)}' ist keine gültige Zahl mit Nachkommastelle!"
                    value = _LastVorgabeValue
                End Try
        End Select

        ' The message box appears only when enabled, but the fallback to the last value happens
        ' either way.
        If VorgabeInputFormatShowValidationMsgBox AndAlso isValid = False Then
            ShowValidationMsgBox(validationMsg)
        End If

        Return value
    End Function

    ''' <summary>
    ''' Builds the notice from three parts: the field label from the definition when one exists,
    ''' then the reason, then the value the field was reset to.
    ''' </summary>
    Private Sub ShowValidationMsgBox(Msg As String)
        If _VorgabeDefinition IsNot Nothing AndAlso UtilString.IsStringLeer(_VorgabeDefinition.Bezeichnung) = False Then
            Msg = $"Feld '{_VorgabeDefinition.Bezeichnung}'" & vbCrLf & vbCrLf & Msg
        End If

        Msg = Msg & vbCrLf & vbCrLf & $"Das Feld wurde auf den letzten Wert '{UtilString.NZ(_LastVorgabeValue)}' zurückgesetzt."

        MsgBox(Msg, MsgBoxStyle.Exclamation, "Hinweis")
    End Sub
End Class
