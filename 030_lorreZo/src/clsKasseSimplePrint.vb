' Prints free text as a single-field receipt. GetDataSet wraps the text in a one-row Details
' table, sets it as the Content variable and points the KasseSimpleBon layout at the right
' printer. Printer setup reuses the receipt's printer file and, for remote printers, swaps the
' configured name for the matching installed printer. GetDesignDataSet switches to sample text.
' Option Compare Text makes the = and <> string comparisons here case-insensitive.
Option Compare Text

Public Class clsKasseSimplePrint
    Inherits clsDruckvorlage

    Private Content As String
    Private Druckername As String
    ''' <summary>
    ''' Set only by GetDesignDataSet and never reset, so later GetDataSet calls on the same instance
    ''' also use the sample text and always write the printer.
    ''' </summary>
    Private designmode As Boolean = False

    Public Sub New(ByVal Content As String, ByVal Druckername As String)
        '#Parameterbeschreibung
        '#Stapeldruck,Ja,Logisch,0,True
        MyBase.New(22005, "Kasse.SimpleBonPrint", "$Daten$Formular\KasseSimpleBon.LST", combit.ListLabel25.LlProject.List)

        Me.Content = Content
        Me.Druckername = Druckername
    End Sub
    Public Overrides Function GetDataSet() As System.Data.DataSet
        Dim dsDaten As New DataSet
        Dim dtDaten As New DataTable
        'geändert 19.08.2011, Defaultdrucker wurde zuvor nicht gemeldet
        If designmode Then

            Content = "Das ist ein Text den ich auf dem Bondrucker ausgeben möchte." & vbCrLf _
                    & "Dieser Text kann sehr lang werden und kann auch Fließtext enthalten" & vbCrLf _
                    & "Am Ende sollte der Beleg geschnitten werden"
        End If

        ' The server echoes the text back as one row with one Content column, which gives the
        ' layout a table to iterate. A Nothing text is sent as an empty string.
        Dim da As New SqlClient.SqlDataAdapter("SELECT @Content as Content", ConnectString)
        da.SelectCommand.Parameters.Add("@Content", SqlDbType.NVarChar, -1).Value = If(Content, "")
        objLL.Variables.Add("Content", Content)

        da.Fill(dtDaten)
        dtDaten.TableName = "Details"
        dsDaten.Tables.Add(dtDaten)

        ' The receipt's printer settings file is copied over KasseSimpleBon.lsp so the simple bon
        ' prints with the same settings. Kassenbeleg.lsp takes precedence over
        ' Kassenbeleg_Logo.lsp, and if neither exists the current file stays.
        If System.IO.File.Exists(ProgVars.LokalerPfad & "FORMULAR\Kassenbeleg.lsp") Then
            System.IO.File.Copy(ProgVars.LokalerPfad & "FORMULAR\Kassenbeleg.lsp", ProgVars.LokalerPfad & "FORMULAR\KasseSimpleBon.lsp", True)
        ElseIf System.IO.File.Exists(ProgVars.LokalerPfad & "FORMULAR\Kassenbeleg_Logo.lsp") Then
            System.IO.File.Copy(ProgVars.LokalerPfad & "FORMULAR\Kassenbeleg_Logo.lsp", ProgVars.LokalerPfad & "FORMULAR\KasseSimpleBon.lsp", True)
        End If


        ' A failure to create or register the printer defaults folder only shows a message box,
        ' and the method carries on.
        Try
            If Not System.IO.Directory.Exists(ProgVars.LokalerPfad & "FORMULAR\") Then
                System.IO.Directory.CreateDirectory(ProgVars.LokalerPfad & "FORMULAR\")
            End If
            objLL.Core.LlSetPrinterDefaultsDir(ProgVars.LokalerPfad & "FORMULAR\")
        Catch ex As Exception
            MsgBox(ProgVars.LokalerPfad & "FORMULAR\" & vbCrLf & vbCrLf & ex.Message)
        End Try

        ' An empty printer name leaves the printer file unchanged.
        If Druckername <> "" Then
            Try
                ' The given name is written as the default printer only in design mode or for
                ' Softwarehaus 0.
                If designmode Or Quatero.Basis.App.Softwarehaus = 0 Then
                    objLL.Core.LlSetPrinterInPrinterFile(combit.ListLabel25.LlProject.List, ProgVars.GetDateinameAllgemein("$Daten$Formular\KasseSimpleBon.LST"), combit.ListLabel25.LlPrinterIndex.LL_PRINTER_INDEX_DEFAULT, Druckername, combit.ListLabel25.LlSetPrinterInPrinterFileModes.LL_SETPRN_FLAG_PRINTERNAME)
                    'LL_SETPRN_FLAG_PRINTERNR Variante zur vorherigen Einstellung
                End If

                ' For remote printers, the trimmed result of CutBeforeChar on the name is searched
                ' for in each installed printer name. The first match replaces Druckername and is
                ' written to the printer file; if nothing matches, nothing changes here.
                If Belletra.Basis.Variables.GlobalVar.RemoteDruckerAktiv AndAlso Druckername.Contains(Belletra.Basis.Variables.GlobalVar.RemoteDruckernameErkennungstext) Then
                    Dim DruckerNameTemp As String = Druckername.ToString
                    Dim DruckerSerialNummer As String = Trim(Quatero.Basis.Datentypen.UtilString.CutBeforeChar(DruckerNameTemp, "(", "l"))
                    Dim DruckerListe = Drawing.Printing.PrinterSettings.InstalledPrinters
                    For Each Drucker As String In DruckerListe
                        If Drucker.Contains(DruckerSerialNummer) Then
                            Druckername = Drucker
                            objLL.Core.LlSetPrinterInPrinterFile(combit.ListLabel25.LlProject.List, ProgVars.GetDateinameAllgemein("$Daten$Formular\KasseSimpleBon.LST"), combit.ListLabel25.LlPrinterIndex.LL_PRINTER_INDEX_DEFAULT, Druckername, combit.ListLabel25.LlSetPrinterInPrinterFileModes.LL_SETPRN_FLAG_PRINTERNAME)
                            'LL_SETPRN_FLAG_PRINTERNR Variante zur vorherigen Einstellung
                            Exit For
                        End If
                    Next
                End If

            Catch ex As Exception
                MsgBox(ProgVars.LokalerPfad & "FORMULAR\" & vbCrLf & ProgVars.GetDateinameAllgemein("$Daten$Formular\KasseSimpleBon.LST") & vbCrLf & Druckername & vbCrLf & ex.Message)
            End Try
        End If
        Return dsDaten
    End Function
    Public Overrides Function GetDesignDataSet() As System.Data.DataSet
        designmode = True
        Return GetDataSet()
    End Function
End Class
