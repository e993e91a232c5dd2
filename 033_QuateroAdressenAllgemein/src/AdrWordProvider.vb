' Exports the address rows staged for the current computer in AdressenWord to a tab-separated
' Unicode text file in the application path, then opens a Word document with that file as its mail
' merge data source. AdressenDateiSchreiben writes a header of quoted, truncated column names and
' then one line per row, quoting only non-numeric values and leaving out the RechnerId column. It
' returns the file path, or Nothing after showing an error. AdressenWordverarbeiten takes such a
' path and a document name, starts Word through late-bound COM kept in WordApp, and links the data
' source.
Imports Quatero.Basis.Datentypen

Public Class AdrWordProvider

    Private _WordApp As Object
    Public Property WordApp() As Object
        Get
            Return _WordApp
        End Get
        Set(ByVal value As Object)
            _WordApp = value
        End Set
    End Property

    Private Enum FeldTypFormatOption
        KeinUmschlusszeichen
        Umschlusszeichen
    End Enum

    Public Function AdressenDateiSchreiben() As String
        ' Header names are cut to this many characters, 20 by default, so a 25-character column
        ' name contributes only its first 20.
        Dim MaxColumnLength As Integer = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.User, "AdrSerie_MaxColumnLength", 20)
        Dim sqlCmd As System.Data.SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "SELECT * FROM AdressenWord WHERE RechnerId=@RechnerId"
        ' Only the rows tagged with this machine's computer id are read, so each computer exports
        ' its own staged rows.
        sqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId())
        Dim Tbl As DataTable = AdrConnect.SqlConnector.GetData(sqlCmd)
        Dim ErstesFeldName As String = ""
        ' Format has one slot per table column including RechnerId, so the same index j addresses
        ' it while walking the columns and each row's ItemArray.
        Dim Format(Tbl.Columns.Count - 1) As FeldTypFormatOption
        Dim j As Integer = 0
        Dim RechnerIdColumn As Integer
        For Each Col As DataColumn In Tbl.Columns
            If Col.ColumnName <> "RechnerId" Then
                ' For columns Name and Ort the header becomes "Name", a tab, then "Ort", with each
                ' name quoted and no leading tab before the first.
                ErstesFeldName = ErstesFeldName & IIf(ErstesFeldName = "", "", vbTab) & """" & UtilString.Left(Col.ColumnName, MaxColumnLength) & """"
                ' Numeric and DateTime columns are written bare, and every other type is wrapped
                ' in double quotes.
                If Col.DataType Is GetType(Integer) OrElse Col.DataType Is GetType(Integer) OrElse Col.DataType Is GetType(Long) OrElse Col.DataType Is GetType(Short) OrElse Col.DataType Is GetType(Double) OrElse Col.DataType Is GetType(Decimal) OrElse Col.DataType Is GetType(Byte) OrElse Col.DataType Is GetType(DateTime) OrElse Col.DataType Is GetType(DateTime) Then
                    Format(j) = FeldTypFormatOption.KeinUmschlusszeichen
                Else
                    Format(j) = FeldTypFormatOption.Umschlusszeichen
                End If
            Else
                ' The RechnerId position is remembered so that the row loop skips the value at the
                ' same index.
                RechnerIdColumn = j
            End If
            j = j + 1
        Next

        Dim ScriptFilePath As String = Basis.App.ProgPfad.AnwendungsPfad & "\Adressen.txt"

        Dim fs As IO.StreamWriter = Nothing
        Dim FeldInhalt As String
        Try
            ' The file is overwritten on each export and is written as UTF-16 Unicode.
            fs = New IO.StreamWriter(ScriptFilePath, False, System.Text.Encoding.Unicode)
            fs.WriteLine(ErstesFeldName)
            Dim ZeilenInhalt As String = ""
            For Each CurRow As DataRow In Tbl.Rows
                ZeilenInhalt = ""
                j = 0 'Arrayindkex für Propertytyp
                For Each Feld As Object In CurRow.ItemArray
                    If j = RechnerIdColumn Then
                        ' diese Spalte nicht übertragen
                    Else
                        ' Null values become an empty string and are written without quotes,
                        ' leaving an empty field between two tabs.
                        FeldInhalt = UtilString.NZ(Feld)
                        If FeldInhalt.Length > 0 Then
                            If Format(j) = FeldTypFormatOption.Umschlusszeichen Then
                                ' Embedded double quotes become two single quotes, so Firma "Nord"
                                ' is written as "Firma ''Nord''" and the field delimiters stay
                                ' unambiguous.
                                FeldInhalt = """" & FeldInhalt.Replace("""", "''") & """"
                            End If
                        End If
                        ZeilenInhalt = ZeilenInhalt & IIf(ZeilenInhalt = "", "", vbTab) & FeldInhalt
                    End If
                    j = j + 1
                Next
                fs.WriteLine(ZeilenInhalt)
            Next
        Catch ex As Exception
            MsgBox("Fehler beim schreiben der Adressdatei." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler")
            ' Returning here still runs Finally, so the writer is closed before the caller gets
            ' Nothing.
            Return Nothing
        Finally
            If Not fs Is Nothing Then
                fs.Close()
            End If
        End Try
        Return ScriptFilePath
    End Function

    Public Function AdressenWordverarbeiten(ByVal AdressDateiPfad As String, ByVal WordDatei As String) As Boolean
        Try
            Dim WdFilePath As String
            ' A name without a backslash is looked up beside the application first; if it is not
            ' there, the data path is used without checking whether the file exists.
            If InStr(1, WordDatei, "\") = 0 Then
                WdFilePath = UtilString.GetPathName(Basis.App.ProgPfad.AnwendungsPfad) & WordDatei
                If Not IO.File.Exists(WdFilePath) Then
                    WdFilePath = UtilString.GetPathName(Basis.App.ProgPfad.DatenPfad) & WordDatei
                End If
            Else
                WdFilePath = WordDatei
            End If
            ' Word starten
            _WordApp = CreateObject("Word.Application")
            _WordApp.Visible = True

            ' Word-Dokument öffnen
            _WordApp.Documents.Open(FileName:=WdFilePath)

            ' The data source is only attached when the document is not already linked to this
            ' exact path string.
            If _WordApp.ActiveDocument.MailMerge.DataSource.Name <> AdressDateiPfad Then
                ' Adress-Datei als Datenquelle öffnen
                _WordApp.ActiveDocument.MailMerge.OpenDataSource(Name:=AdressDateiPfad)
            End If

            ' MailMerge-Feld-Code nicht anzeigen
            Try
                ' This inner Try lets a failure here pass without aborting the merge setup, which
                ' would otherwise drop into the outer handler and return False.
                _WordApp.ActiveDocument.MailMerge.ViewMailMergeFieldCodes = False
            Catch ex As Exception
                ' überspringen fehlendes Serienbrief-Feld
            End Try
        Catch ex As Exception
            ' Any failure in locating, starting or opening is reported, and False tells the caller
            ' that Word was not prepared.
            MsgBox("Fehler bei der Übergabe oder beim Aufruf von Word." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler")
            Return False
        End Try
        Return True
    End Function

End Class
