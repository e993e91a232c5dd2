''' <summary>
''' Decides whether the program may run. A registered state passes at once. Otherwise the stored
''' demo value is decrypted, checked for the marker prefix and parsed as an expiry time, which must
''' be in the future and no more than 30 days away. CreateDemoReg stores the expiry as now plus 30
''' days, and checkDemo also warns near expiry and puts the remaining days into the main window
''' title.
''' </summary>
Public Class clsDemo

  ''' <summary>
  ''' The decrypted values must contain this marker, and it is removed before the rest is read.
  ''' </summary>
  Private strDemo As String = "zendeRix_"
  Private objutil As New clsUtils

  Public Function checkDemo() As Boolean
    Dim objCrypt As New clsCrypt
    If isRegistred() Then Return True
    ' A result equal to the passed "Fehler" argument counts as no stored value.
    Dim strDemo_OK As String = ObjectHandler.GlobaleVariablen.REG.getDE_MODE("Fehler")
    If strDemo_OK = "Fehler" Then Return False

    strDemo_OK = objCrypt.DeCryptNumericbased(strDemo_OK)
    If strDemo_OK.Contains(strDemo) = False Then Return False

    strDemo_OK = strDemo_OK.Replace(strDemo, "")
    Dim strErstellung As DateTime
    Try
      ' Parses with the current culture, so the value written by CreateDemoReg's ToString only
      ' reads back under a matching culture. Otherwise the Catch returns False.
      strErstellung = Convert.ToDateTime(strDemo_OK)

      If strErstellung < System.DateTime.Now Then Return False
      ' Example: an expiry 31.5 days ahead has Days = 31 and fails. 10.2 days ahead passes.
      If (strErstellung - System.DateTime.Now).Days > 30 Then Return False
      ' Example: 2 days 5 hours left is under 3 days, so the message shows "2" because Days
      ' truncates.
      If strErstellung - System.DateTime.Now < New TimeSpan(3, 0, 0, 0) Then

        objutil.showMessageOK("Diese Demoversion läuft in " & (strErstellung - System.DateTime.Now).Days.ToString & " Tagen ab. Wenn Ihnen die Software gefällt, wenden Sie sich bitte an den dordeRel Support.", "Demoversion läuft ab")
      End If

      Try
        MainForm.Text = "GALRIVIK - Demo Version läuft in " & getDemoExpirationInDays() & " Tagen ab"
      Catch ex As Exception

        ' If the title with the day count cannot be set, the plain title is used.
        MainForm.Text = "GALRIVIK"
      End Try

      Return True
    Catch ex As Exception
      Return False
    End Try

  End Function

  Public Function getDemoExpirationInDays() As String
    Dim objCrypt As New clsCrypt
    Dim strDemo_OK As String = ObjectHandler.GlobaleVariablen.REG.getDE_MODE("Fehler")
    If strDemo_OK = "Fehler" Then Return "0"

    strDemo_OK = objCrypt.DeCryptNumericbased(strDemo_OK)
    If strDemo_OK.Contains(strDemo) = False Then Return "0"

    strDemo_OK = strDemo_OK.Replace(strDemo, "")
    Dim strErstellung As DateTime
    Try

      strErstellung = Convert.ToDateTime(strDemo_OK)
      If strErstellung < System.DateTime.Now Then Return "0"
      If (strErstellung - System.DateTime.Now).Days > 30 Then Return "0"
      ' Returns a whole-day count as a string, with "0" for every failure or expired case.
      Return (strErstellung - System.DateTime.Now).Days.ToString

    Catch ex As Exception
      Return "0"
    End Try
  End Function


  Public Sub CreateDemoReg()
    Dim now As DateTime = System.DateTime.Now
    Dim to30Days As DateTime = now.AddDays(30)
    Dim objCrypt As New clsCrypt
    Dim strDEMO_OK As String = objCrypt.CryptNumericbased(strDemo & to30Days.ToString)
    ObjectHandler.GlobaleVariablen.REG.setDE_MODE(strDEMO_OK)
  End Sub

  Private Function isRegistred() As Boolean
    Dim objCrypt As New clsCrypt
    Dim strRegState As String = objCrypt.DeCryptNumericbased(ObjectHandler.GlobaleVariablen.REG.getRE_MODE(""))
    If strRegState.Contains("zendeRix_") Then
      ' Registered only when the decrypted value is exactly the marker followed by "1".
      If strRegState.Replace("zendeRix_", "") = "1" Then Return True
      Return False
    End If
    Return False
  End Function


End Class
