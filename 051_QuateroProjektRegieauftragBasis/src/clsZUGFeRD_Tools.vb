Imports System.Xml

''' <summary>
''' Shared ZUGFeRD/XRechnung helpers of Projekt- and Regieauftrag: attachment list, own company
''' address, Leitweg-ID check.
''' </summary>
Public Class clsZUGFeRD_Tools

    ''' <summary>
    ''' Reads the stored attachment list: one clsZUGFeRD_Dateianhang.ToString per CRLF line.
    ''' </summary>
    Public Shared Function GetDateilisteFromString(ByVal S As String, ByVal Vorgang As IProjektRegieVorgang) As clsZUGFeRD_DateianhangCollection
        Dim C As New clsZUGFeRD_DateianhangCollection(Vorgang)
        For Each Zeile As String In Split(S, vbCrLf)
            If Zeile <> "" Then C.Add(New clsZUGFeRD_Dateianhang(Vorgang, Zeile))
        Next
        Return C
    End Function

    ''' <summary>
    ''' Fills a ram:PostalTradeAddress node from the FIRMA_ settings in Vorgaben.
    ''' </summary>
    Public Shared Sub EigeneFirmendatenToAdrNode(ByVal AdrNode As XmlElement)
        Dim Werte As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each R As DataRow In Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Wert,Feldname FROM Vorgaben WHERE Feldname LIKE 'FIRMA_%'").Tables(0).Rows
            Werte(Mid(R("Feldname"), 7)) = Quatero.Basis.Datentypen.UtilString.NZ(R("Wert"))
        Next
        Dim Add = Sub(Name As String, Feld As String, Vorgabe As String)
                      Dim Wert As String = Nothing
                      If Not Werte.TryGetValue(Feld, Wert) OrElse Wert = "" Then Wert = Vorgabe
                      Dim E As XmlElement = AdrNode.OwnerDocument.CreateElement(Name, AdrNode.NamespaceURI)
                      E.InnerText = Wert
                      AdrNode.AppendChild(E)
                  End Sub
        Add("ram:PostcodeCode", "PLZ", "")
        Add("ram:LineOne", "Straße", "")
        Add("ram:CityName", "Ort", "")
        Add("ram:CountryID", "Land", "DE")
    End Sub

    ''' <summary>
    ''' Checks a Leitweg-ID (Grobadressierung of 2-12 digits, optional Feinadressierung of up to
    ''' 30 letters/digits, 2 check digits by ISO 7064 Mod 97-10). Nothing when it is valid, or
    ''' empty and LeerErlaubt.
    ''' </summary>
    Public Shared Function CheckLeitwegID(ByVal LeitwegID As String, ByVal LeerErlaubt As Boolean) As clsPositionFehlerWarnung
        LeitwegID = Trim(Quatero.Basis.Datentypen.UtilString.NZ(LeitwegID))
        If LeitwegID = "" Then
            If LeerErlaubt Then Return Nothing
            Return New clsPositionFehlerWarnung(Nothing, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.LeitwegIDFehlt, "LeitwegID fehlt")
        End If
        Dim Ok = Text.RegularExpressions.Regex.IsMatch(LeitwegID, "^[0-9]{2,12}(-[0-9A-Za-z]{1,30})?-[0-9]{2}$")
        If Ok Then
            Dim Rest As Integer = 0
            For Each Z As Char In UCase(Replace(LeitwegID, "-", ""))
                Dim Zahl As String = If(Char.IsDigit(Z), CStr(Z), CStr(AscW(Z) - AscW("A"c) + 10))
                For Each D As Char In Zahl
                    Rest = (Rest * 10 + AscW(D) - AscW("0"c)) Mod 97
                Next
            Next
            Ok = (Rest = 1)
        End If
        If Ok Then Return Nothing
        Return New clsPositionFehlerWarnung(Nothing, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.LeitwegIDFehlt, "LeitwegID ungültig: " & LeitwegID)
    End Function
End Class
