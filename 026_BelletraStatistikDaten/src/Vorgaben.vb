' Holds shared program settings: the ProgID, VAT rates and the factors derived from them, the
' shared SQL connector, and the list of comparison operators. Everything is Shared, so the values
' are set once per application domain and read without creating an instance.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class Vorgaben

  Public Shared Function GetProgId() As String
    Dim _gl = New Quatero.Basis.Globals
    Dim sProgId As String = _gl.ProgID
    ' On an empty ProgID a message box blocks the caller, but the empty value is still returned.
    If UtilString.IsStringLeer(sProgId) Then MsgBox("ProgID ist leer")

    Return sProgId
  End Function


#Region "Mehrwertsteuer deklarieren"
  ''' <summary>
  ''' Shared property initializers run once, when Vorgaben is first used, so later changes to the
  ''' stored setting are not seen.
  ''' </summary>
  Shared Property Artikel_MwstSatz_Voll As Double = UtilDouble.NZ(Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("Mwst_voll"), "19")
  Shared Property Artikel_MwstSatz_Halb As Double = UtilDouble.NZ(Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("Mwst_halb"), "7")

  ''' <summary>
  ''' Example: Art "voll" at rate 19 gives 0.19, with the VK flag 1.19, and with both flags 119. An
  ''' unmatched Art leaves the factor at 0 before the flags are applied.
  ''' </summary>
  Public Shared Function GetMwstFaktor(Art As String, Optional MwStFaktorFürVKBerechnung As Boolean = False, Optional MwStFaktorFürAnzeige As Boolean = False) As Double
    Dim MwstFaktor As Double

    If TypeName(Art) = "String" Then
      Select Case Art
        Case "voll", "1"
          ' Turning the Double into text can give a decimal comma, as in "19,5". Val only accepts
          ' a dot, so the comma is swapped first to keep 19.5 instead of 19.
          MwstFaktor = Val(Replace(Artikel_MwstSatz_Voll, ",", ".")) / 100
        Case "halb", "2"
          MwstFaktor = Val(Replace(Artikel_MwstSatz_Halb, ",", ".")) / 100
      End Select
    Else

      Select Case Art
        Case 1
          MwstFaktor = Val(Replace(Artikel_MwstSatz_Voll, ",", ".")) / 100
        Case 2
          MwstFaktor = Val(Replace(Artikel_MwstSatz_Halb, ",", ".")) / 100
      End Select
    End If

    If MwStFaktorFürVKBerechnung Then MwstFaktor += 1
    If MwStFaktorFürAnzeige Then MwstFaktor *= 100

    Return MwstFaktor
  End Function
#End Region

  'Jeder der diese DLL nutzten möchte, braucht einen Connector
  'Der globale Connector sollte eine Public Shared Property sein.
  Shared Property SqlConnector As New SQLConnector

  Public Shared Function GetVergleichOperatorCollection() As Collection
    Dim collection = New Collection()
    ' GetValues returns the members in value order and the Collection is 1-based. Item i therefore
    ' maps to enum value i-1, for example item 4 is "kleiner gleich".
    For Each eOp As eVergleichsOperatoren In System.Enum.GetValues(GetType(eVergleichsOperatoren))
      collection.Add(eOp.ToString.Replace("_", " "))
    Next
    Return collection
  End Function

  Enum eVergleichsOperatoren
    undefiniert = 0
    gleich = 1
    kleiner = 2
    kleiner_gleich = 3
    größer = 4
    größer_gleich = 5
    ungleich = 6
  End Enum

End Class
