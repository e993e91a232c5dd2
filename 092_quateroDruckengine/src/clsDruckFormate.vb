' Turns numbers into print-ready text using format strings and templates stored per language code
' in Auftrag_StandardTexte_Details. The constructor loads the "SDE" set, and SetAuftragNr or
' SetRegieNr reloads it for another code. After that, the Format… methods and the Format_…
' properties read the loaded fields and the key collection. All loading goes through
' LadeFormatierung, which fills fixed fields from nine rows and fills the collection from every
' DRK_ row of the language code.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class clsDruckFormate
    ''' <summary>
    ''' Holds every DRK_ value of the loaded language code, keyed "K" plus the text between "DRK_"
    ''' and the next underscore; GetText reads from it.
    ''' </summary>
    Private objColVorgaben As New Collection
    Private strFormatMenge As String
    Private strFormatLohnMinuten As String
    Private strFormatWährung As String
    Private strEndeBetragTextRechInklMWST As String
    Private strFormatMWSTProzent As String
    Private strFormatProzent As String

    Public Property PH_BN_Text_Netto As String
    Public Property PH_BN_Text_Brutto As String
    Public Property Blankett_InfoPreisAusgabe As String


    ''' <summary>
    ''' Fills the closing amount template. [MWSTSatz%] and [Druckwährung] are always substituted.
    ''' The amounts become dots in blank forms; otherwise they are formatted values, with the VAT
    ''' amount computed as gross minus net. Placeholders match case-insensitively, and an empty or
    ''' unloaded template yields "".
    ''' </summary>
    Public Function FormatEndbetragText_RechInklMWST(NettoBetrag As Double, BruttoBetrag As Double, MWSTSatz As Double, _
                                                            Druckwährung As String, Optional StatusBlankett As Boolean = False) As String
        Dim strTmp As String
        strTmp = ""
        If strEndeBetragTextRechInklMWST <> "" Then
            strTmp = strEndeBetragTextRechInklMWST
            strTmp = Replace(strTmp, "[MWSTSatz%]", FormatMWSTSatz(MWSTSatz), , , vbTextCompare)
            If StatusBlankett Then
                strTmp = Replace(strTmp, "[MWSTBetrag]", ".......", , , vbTextCompare)
                strTmp = Replace(strTmp, "[NettoBetrag]", ".......", , , vbTextCompare)
                strTmp = Replace(strTmp, "[BruttoBetrag]", ".......", , , vbTextCompare)
            Else
                strTmp = Replace(strTmp, "[MWSTBetrag]", FormatWährung(BruttoBetrag - NettoBetrag), , , vbTextCompare)
                ' Str writes the number with a dot as decimal separator, which the string overload
                ' of GetFormatWert parses back with Val before formatting.
                strTmp = Replace(strTmp, "[NettoBetrag]", FormatWährung(Str(NettoBetrag)), , , vbTextCompare)
                strTmp = Replace(strTmp, "[BruttoBetrag]", FormatWährung(Str(BruttoBetrag)), , , vbTextCompare)
            End If
            strTmp = Replace(strTmp, "[Druckwährung]", Druckwährung, , , vbTextCompare)
        End If
        Return strTmp
    End Function
    Public Function FormatMengeProzent(dblW As Double) As String
        Return GetFormatWert(dblW, strFormatProzent)
    End Function

    Public Function FormatMenge(strW As String) As String
        Return GetFormatWert(strW, strFormatMenge)
    End Function
    Public Function FormatLohnMinuten(strW As String) As String
        Return GetFormatWert(strW, strFormatLohnMinuten)
    End Function
    Public Function FormatMWSTSatz(dblW As Double) As String
        Return GetFormatWert(dblW, strFormatMWSTProzent)
    End Function
    Public Function FormatWährung(strW As String) As String
        Return GetFormatWert(strW, strFormatWährung)
    End Function
    Public Function FormatWährung(dblW As Double) As String
        Return GetFormatWert(dblW, strFormatWährung)
    End Function
    Public ReadOnly Property Format_ArtikelNrAusgabe() As String
        Get
            Return GetText("16")
        End Get
    End Property
    Public ReadOnly Property Format_BestellNrArtikelNrAusgabe() As String
        Get
            Return GetText("13")
        End Get
    End Property
    Public ReadOnly Property Format_ArtikelNrBestellNrAusgabe() As String
        Get
            Return GetText("14")
        End Get
    End Property
    ''' <summary>
    ''' Nr "16" reads key "K16", which was filled from a row named DRK_16_&lt;code&gt;; a code with
    ''' no loaded row makes the Collection lookup throw.
    ''' </summary>
    Private Function GetText(Nr As String) As String
        Return objColVorgaben("K" & Nr)
    End Function
    ''' <summary>
    ''' Takes the language code from Auftrag.DrucktexteLKZ. An empty value falls back to "SDE", and
    ''' an unknown order shows a message and also uses "SDE".
    ''' </summary>
    Public Sub SetAuftragNr(objCon As SqlConnection, AuftragNr As String)
        Dim objDS As DataSet = OpenDataset(objCon, "SELECT DrucktexteLKZ FROM Auftrag WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
        Dim strLKZ As String
        If objDS.Tables(0).Rows.Count > 0 Then
            strLKZ = objDS.Tables(0).Rows(0)("DrucktexteLKZ").ToString
            If strLKZ = "" Then strLKZ = "SDE"
        Else
            MsgBox("Auftrag '" & AuftragNr & "' nicht gefunden!")
            strLKZ = "SDE"
        End If
        LadeFormatierung(objCon, strLKZ)
    End Sub
    ''' <summary>
    ''' Always loads "SDE"; VorgangNr is not read.
    ''' </summary>
    Public Sub SetRegieNr(objCon As SqlConnection, VorgangNr As String)
        Dim strLKZ As String
        strLKZ = "SDE"
        LadeFormatierung(objCon, strLKZ)
    End Sub
    ''' <summary>
    ''' Reads the nine fixed fields one row at a time, then rebuilds objColVorgaben from all DRK_
    ''' rows for the code. A field with no row for this code keeps the value of the previous load,
    ''' so after the constructor it stays at its "SDE" value.
    ''' </summary>
    Private Sub LadeFormatierung(objCon As SqlConnection, LKZ As String)
        evrovanDruckStandardTexte.StandardDrucktextePrüfen()
        Dim objDS As DataSet
        Dim i As Integer
        Dim strSQL As String
        Dim strLKZ As String = Replace(LKZ, "'", "''")
        For i = 1 To 9
            ' The i-th number from Choose picks the Feldname DRK_<number>_<code>, whose value goes
            ' to the i-th case below; the order of the numbers and the order of the cases must
            ' stay in step.
            strSQL = "SELECT Wert FROM Auftrag_StandardTexte_Details WHERE Feldname='DRK_" & Choose(i, 43, 29, 18, 70, 83, 84, 85, 86, 36) & "_" & strLKZ & "'"
            objDS = OpenDataset(objCon, strSQL)
            If objDS.Tables(0).Rows.Count > 0 Then
                Select Case i
                    Case 1
                        strFormatLohnMinuten = objDS.Tables(0).Rows(0)("Wert")
                    Case 2
                        strFormatMenge = objDS.Tables(0).Rows(0)("Wert")
                    Case 3
                        strFormatWährung = objDS.Tables(0).Rows(0)("Wert")
                    Case 4
                        strEndeBetragTextRechInklMWST = objDS.Tables(0).Rows(0)("Wert")
                    Case 5
                        strFormatMWSTProzent = objDS.Tables(0).Rows(0)("Wert")
                    Case 6
                        strFormatProzent = objDS.Tables(0).Rows(0)("Wert")
                    Case 7
                        PH_BN_Text_Netto = objDS.Tables(0).Rows(0)("Wert")
                    Case 8
                        PH_BN_Text_Brutto = objDS.Tables(0).Rows(0)("Wert")
                    Case 9
                        Blankett_InfoPreisAusgabe = objDS.Tables(0).Rows(0)("Wert")
                End Select
            End If
            objDS.Clear()
        Next
        objDS = OpenDataset(objCon, "SELECT Feldname, Wert FROM Auftrag_StandardTexte_Details WHERE Feldname LIKE 'DRK_%_" & strLKZ & "'")
        ' Cleared before refilling so no keys of an earlier language code remain.
        objColVorgaben.Clear()
        For Each objDR As DataRow In objDS.Tables(0).Rows
            Try
                ' For Feldname "DRK_16_SDE" the next underscore is at position 7, so Mid takes 2
                ' characters from position 5, giving key "K16". A duplicate key or a name without
                ' a further underscore raises an exception, and that row is skipped.
                objColVorgaben.Add(objDR("Wert").ToString, "K" & Mid(objDR("Feldname"), 5, InStr(5, objDR("Feldname"), "_") - 5))
            Catch ex As Exception

            End Try
        Next
        objDS = Nothing
    End Sub
    ''' <summary>
    ''' Numeric text is parsed after turning commas into dots, so "1,5" becomes 1.5 before
    ''' formatting; non-numeric text such as "" is returned unchanged.
    ''' </summary>
    Private Function GetFormatWert(strW As String, strFormat As String) As String
        If IsNumeric(strW) Then
            Return Format(Val(Replace(strW, ",", ".")), strFormat)
        Else
            Return strW
        End If
    End Function
    Private Function GetFormatWert(dblW As Double, strFormat As String) As String
        Return Format(dblW, strFormat)
    End Function

    Sub New()
        LadeFormatierung(SqlConnect.GetSqlCon, "SDE")
    End Sub

End Class
