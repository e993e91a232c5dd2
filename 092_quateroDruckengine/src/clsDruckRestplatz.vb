Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank.SqlConnect

''' <summary>
''' Call StartAusgabeZeilentyp before printing a closing line and EndAusgabeZeilentyp after it, so
''' the height used on the page can be measured and stored per template.
''' </summary>
Public Class clsDruckRestplatz

#Region "Member"
    Private m_strVorlagendatei As String        'Dateiname der verwendeten Formatdatei
    Private m_objColDaten As Collection         'Collection mit den Daten
    Private m_dblStartTabRestgröße As Double    'Größe des Platzes zu Beginn der Tabelle

    Private m_intCurZeilenTyp As TypRechnungAbschlussZeilenart

    Private objCmdUpdate As New SqlCommand("UPDATE Druck_FormularZeilenarten SET Hoehe=@Hoehe WHERE FormatDatei=@FormatDatei AND Zeilenart=@Zeilenart", GetSqlConNeu)
    Private objCmdInsert As New SqlCommand("INSERT INTO Druck_FormularZeilenarten(Formatdatei,Zeilenart,Hoehe) VALUES (@Formatdatei,@Zeilenart,@Hoehe)", GetSqlConNeu())

    Private intKeineDatenVorhanden As Integer

#End Region


#Region "Properties"
    Public Property LL() As combit.ListLabel25.ListLabel

    Public Property VorlagenDatei() As String

#End Region

    Public Sub StartAusgabeZeilentyp(ByVal intWert As TypRechnungAbschlussZeilenart)
        'Auf ausreichend freien Platz bis zum Subtotal prüfen.
        'Wenn nicht ausreichend komplette Seite wegdrucken

        If Not PlatzAusreichend(intWert) Then
            LL.Core.LlPrint()
        End If

        ' Measured after any page break, so the start value belongs to the page the line is
        ' printed on; divided by 1000 to match the stored Hoehe values.
        m_dblStartTabRestgröße = LL.Core.LlPrintGetRemainingSpacePerTable("", 1) / 1000

        m_intCurZeilenTyp = intWert
    End Sub

    Public Sub EndAusgabeZeilentyp()
        'Am Ende -->
        'Wert Hoehe in Tabelle speichern

        On Error GoTo L1

        Dim dblNeueRestgröße As Double
        dblNeueRestgröße = LL.Core.LlPrintGetRemainingSpacePerTable("", 1) / 1000
        ' Skipping here keeps a wrong or negative height from being stored.
        If m_dblStartTabRestgröße < dblNeueRestgröße Then
            'Der Platz ist größer, also noch irgendwas passiert zwischendrin, z.B. Spaltenwechsel in ToBeFlushed
            Exit Sub
        End If

        Dim objDsTmp As DataSet = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, "SELECT * FROM Druck_FormularZeilenarten WHERE Formatdatei='" & Replace(VorlagenDatei, "'", "''") & "' AND Zeilenart=" & m_intCurZeilenTyp)

        Dim objCmd As SqlCommand

        If objDsTmp.Tables(0).Rows.Count = 0 Then
            objCmd = objCmdInsert
        Else
            objCmd = objCmdUpdate
        End If

        objCmd.Parameters("@FormatDatei").Value = VorlagenDatei
        objCmd.Parameters("@Zeilenart").Value = CInt(m_intCurZeilenTyp)
        ' Stored height is start minus end, e.g. 120.5 - 80.0 = 40.5.
        objCmd.Parameters("@Hoehe").Value = m_dblStartTabRestgröße - dblNeueRestgröße

        objCmd.ExecuteNonQuery()

L0:
        Exit Sub
L1:
        ' Any error sets this flag; from then on PlatzAusreichend always returns True without
        ' querying, for the life of this instance.
        intKeineDatenVorhanden = 2

        Resume L0

    End Sub

    Public Function PlatzAusreichend(ByVal intZeilenTyp As TypRechnungAbschlussZeilenart) As Boolean
        'Verwendet Tabelle Druck.FormularZeilenarten, um festzustellen, ob für einen 
        'Zeilentyp auf dieser Seite noch Platz ist, oder nicht

        On Error GoTo L1

        Dim objDsTmp As DataSet
        Dim blnRtn As Boolean


        If intKeineDatenVorhanden = 2 Then
            Return True
        End If

        objDsTmp = quatero.Basis.Datenbank.SqlConnect.OpenDataset(quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu, "SELECT * FROM Druck_FormularZeilenarten WHERE Formatdatei='" & Replace(VorlagenDatei, "'", "''") & "' AND Zeilenart=" & intZeilenTyp)

        ' With no stored height the line is assumed to fit, so its first print only records a
        ' value.
        If objDsTmp.Tables(0).Rows.Count = 0 Then
            'kein Wert gefunden
            blnRtn = True

        ElseIf objDsTmp.Tables(0).Rows(0).Item("Hoehe") <= CType(LL.Core.LlPrintGetRemainingSpacePerTable("", 1) / 1000, Double) Then
            blnRtn = True

        Else
            'Restgröße < als das hat Angebot letztes Mal gebraucht
            'aber eventuell auf dieser Seite doch Restgröße zu klein
            blnRtn = False
        End If

L0:
        Return blnRtn

L1:
        intKeineDatenVorhanden = 2
        blnRtn = True
        Resume L0
    End Function

    Public Sub New()
        objCmdUpdate.Parameters.Add("@Formatdatei", SqlDbType.VarChar, 255)
        objCmdUpdate.Parameters.Add("@Zeilenart", SqlDbType.SmallInt)
        objCmdUpdate.Parameters.Add("@Hoehe", SqlDbType.Float)


        objCmdInsert.Parameters.Add("@Formatdatei", SqlDbType.VarChar, 255)
        objCmdInsert.Parameters.Add("@Zeilenart", SqlDbType.SmallInt)
        objCmdInsert.Parameters.Add("@Hoehe", SqlDbType.Float)

    End Sub

    ''' <summary>
    ''' These numbers are stored in the Zeilenart column, so renumbering would detach existing rows.
    ''' </summary>
    Public Enum TypRechnungAbschlussZeilenart
        RechnungZwischensumme = 1
        Netto_MWST_Brutto = 2
        RechInclMWST = 3
        RechAbschluss2 = 4
        Endbetrag = 5
    End Enum

End Class
