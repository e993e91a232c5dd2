Imports System.Text.RegularExpressions
Imports Quatero.Basis.Vorgaben

''' <summary>
''' The address tree's own label text (setting Adr_AdressbaumText: fields in square brackets, e.g.
''' "[Nummer] [SuchName] [Ort]") and the default font of the tree.
''' </summary>
Public Class AdrVorgabeAdrBaumText

    Public Const VORGABE_TEXT As String = "Adr_AdressbaumText"

    Public Shared Function GetVorgabeAdressBaumFontDefaultValue() As Font
        Return New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
    End Function

    ''' <summary>Each [Feld] becomes that property of the address; an unknown field stays as written.</summary>
    Public Shared Function GetVorgabeAdressBaumText(ByVal nAdr As Adresse) As String
        Dim Vorlage As String = VorgabeStr.GetVorgabewert(VORGABE_TEXT, "[Nummer] [SuchName] [Ort]")
        Return Regex.Replace(Vorlage, "\[(\w+)\]", Function(m)
                                                      Try
                                                          Return CStr(If(CallByName(nAdr, m.Groups(1).Value, CallType.Get), ""))
                                                      Catch ex As MissingMemberException
                                                          Return m.Value
                                                      End Try
                                                  End Function).Trim
    End Function

End Class

''' <summary>The default font of the address info text.</summary>
Public Class AdrVorgabeInfoText

    Public Shared Function GetVorgabeAdressInfoTextFontDefaultValue() As Font
        Return New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
    End Function

End Class
