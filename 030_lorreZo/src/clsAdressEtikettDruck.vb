' Prints address labels, either for one address or for the addresses ticked in a selection batch
' of the current computer. GetDataSet or GetDesignDataSet builds the query through getSQLStatement
' and keeps the result in objAdr. On each new-page event, LLNewPage then copies the next row into
' List & Label variables. Building the query also prepares the local FORMULAR folder for printer
' defaults.
Imports combit.ListLabel25
Imports Belletra.Basis.Variables

Public Class clsAdressEtikettDruck
    Inherits clsDruckvorlage

    ''' <summary>
    ''' Einzelnotiz marks the single-address constructor; Stapel marks the batch constructor.
    ''' </summary>
    Private m_DruckTyp As RegistrierteDruckvorlagen.NotizdruckListenTyp
    Private Gruppe As Integer
    Private Nummer As Long
    ''' <summary>
    ''' Kept so that LLNewPage reads the same rows the query returned.
    ''' </summary>
    Private objAdr As DataSet
    Private currentRow As Integer

    Public Overrides Function GetDataSet() As DataSet
        objAdr = LoadDaten(getSQLStatement(False))
        Return objAdr
    End Function
    Public Overrides Function GetDesignDataSet() As DataSet
        objAdr = LoadDaten(getSQLStatement(True))
        Return objAdr
    End Function
    ''' <summary>
    ''' Works like the subscription label handler, except that failures are silently ignored and
    ''' column names containing "ss" also get a second variable.
    ''' </summary>
    Friend Overrides Sub LLNewPage(ByVal sender As Object, ByVal e As combit.ListLabel25.AutoDefineNewPageEventArgs)
        MyBase.LLNewPage(sender, e)
        Try

            Dim row As DataRow = objAdr.Tables(0).Rows(currentRow)
            For Each Col As System.Data.DataColumn In objAdr.Tables(0).Columns
                Dim wert
                If row(Col.ColumnName) Is Nothing Then
                    wert = ""
                ElseIf IsDBNull(row(Col.ColumnName)) Then
                    wert = ""
                Else
                    wert = row(Col.ColumnName)
                End If
                ParentFormAusdrucke.objLL.Variables.Add(Col.ColumnName, wert)
                ' Replace with no count and text comparison changes every "ss", whatever the case,
                ' into character 223, so Strasse also becomes Straße. The value is published under
                ' both names.
                If Col.ColumnName.Contains("ss") Then
                    ParentFormAusdrucke.objLL.Variables.Add(Replace(Col.ColumnName, "ss", Chr(223), 1, , vbTextCompare), wert)
                End If
            Next
        Catch ex As Exception

        End Try
        ' The index wraps to 0 after the last row, so the labels repeat the rows in cycles.
        currentRow += 1
        If currentRow > objAdr.Tables(0).Rows.Count - 1 Then currentRow = 0
    End Sub
    Public Sub New(ByVal Gruppe As Integer, ByVal AdrNummer As Long)
        MyBase.New(10013, "AdressenEtikett", "$Daten$Formular\AdrEtikett.lbl", LlProject.Label)

        m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Einzelnotiz
        Me.Gruppe = Gruppe
        Nummer = AdrNummer

    End Sub


    ''' <summary>
    ''' Batch constructor: Gruppe and Nummer stay 0, because the batch query filters by computer id
    ''' instead.
    ''' </summary>
    Public Sub New()
        MyBase.New(10013, "AdressenEtikett", "$Daten$Formular\AdrEtikett.Lbl", LlProject.Label)

        m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Stapel
    End Sub


    Private Function getSQLStatement(ByVal Design As Boolean) As SqlClient.SqlCommand

        ' The preview setting makes the print options dialog show automatically.
        If GlobalVar.AdrEtikettAlsVorschau Then ParentFormAusdrucke.objLL.AutoShowPrintOptions = True
        Try


            ' Creates the local FORMULAR folder if needed and makes it the printer defaults
            ' directory; any failure only shows the path and message, and the query is still
            ' built.
            If Not System.IO.Directory.Exists(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\") Then System.IO.Directory.CreateDirectory(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
            ParentFormAusdrucke.objLL.Core.LlSetPrinterDefaultsDir(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\")
        Catch ex As Exception

            MsgBox(ParentFormAusdrucke.ProgVars.LokalerPfad & "FORMULAR\" & vbCrLf & vbCrLf & ex.Message)

        End Try

        Dim cmdSQL As SqlClient.SqlCommand = createSQLCommand()

        If m_DruckTyp = RegistrierteDruckvorlagen.NotizdruckListenTyp.Einzelnotiz Then
            If Design Then
                ' Design sample: one address with a nonblank SuchName, plus a literal standing in
                ' for the manual address.
                cmdSQL.CommandText =
        "SELECT Top 1 Adressen.*, 'Große Anschrift' as AnschriftManuell FROM Adressen WHERE SuchName <> ''"

            Else

                ' The left outer join keeps an address that has no manual address;
                ' AnschriftManuell is then DBNull and is published as an empty string.
                cmdSQL.CommandText =
           "SELECT Adressen.*, Adressen_Anschrift.Anschrift as AnschriftManuell FROM Adressen " &
              "LEFT OUTER JOIN Adressen_Anschrift ON Adressen.Gruppe = Adressen_Anschrift.KundenGruppe AND Adressen.Nummer = Adressen_Anschrift.KundenNr " &
              "WHERE Adressen.Gruppe=@Gruppe AND Adressen.Nummer=@Nummer "
                cmdSQL.Parameters.AddWithValue("@Gruppe", Gruppe)
                cmdSQL.Parameters.AddWithValue("@Nummer", Nummer)
            End If


        Else
            If Design Then
                ' The batch design shows up to 50 sample addresses.
                cmdSQL.CommandText =
  "SELECT TOP 50 Adressen.*, 'Große Anschrift' as AnschriftManuell FROM Adressen WHERE SuchName <> ''"

            Else


                ' The inner join limits the result to addresses in the selection batch that are
                ' marked Auswahl=1 for this computer.
                cmdSQL.CommandText =
           "SELECT Adressen.*, Adressen_Anschrift.Anschrift as AnschriftManuell FROM Adressen INNER JOIN AdrAuswahlStapel ON Adressen.Nummer = AdrAuswahlStapel.Nummer AND Adressen.Gruppe = AdrAuswahlStapel.Gruppe " &
              "LEFT OUTER JOIN Adressen_Anschrift ON Adressen.Gruppe = Adressen_Anschrift.KundenGruppe AND Adressen.Nummer = Adressen_Anschrift.KundenNr " &
              " WHERE AdrAuswahlStapel.RechnerId=@RechnerId AND AdrAuswahlStapel.Auswahl=1 "

                cmdSQL.Parameters.AddWithValue("@RechnerId", (New Quatero.Basis.Datenbank.SqlConnector).GetSqlComputerId)
            End If
            ' Stapel
        End If
        Return cmdSQL

    End Function
End Class
