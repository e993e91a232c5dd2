' Imports order files exported from the KNV web shop into web-order records. NeueVorgaengeAbrufen
' makes sure the folders exist and hands every file in the download folder to ImportDatei.
' ImportDatei maps header field names to column indexes, filters lines, groups consecutive lines
' into orders with addresses and positions, saves each order, then archives and deletes the file.
' Settings are cached on first read: the delimiter and shipping-type filter come from the Vorgaben
' table, and the folders and order-number filter come from registry keys suffixed with QuelleID.
' Option Compare Text makes every string "=" and "<>" here case-insensitive.
Option Compare Text
Public Class clsKNVWebBestQuelle
    Inherits clsWebBestQuelle

    ''' <summary>
    ''' Feldname of the Vorgaben row that stores the delimiter; both the getter and the setter of
    ''' Delimiter look the row up by this name.
    ''' </summary>
    Private Const cKNVWebShopDelimiter As String = "KNV_WebShop_Delimiter"

    Dim objDTKopf As tblWebBest_Kopf.WebBest_KopfDataTable
    Dim objDTAdr As tblWebBest_Adresse.WebBest_AdresseDataTable
    Dim objDTDetails As tblWebBest_Details.WebBest_DetailsDataTable
    Dim objDTDetailsSonstDaten As WebBest.WebBest_Details_SonstDatenDataTable


    ''' <summary>
    ''' "xxx" marks the cached settings as not yet loaded; any other value, including "", is
    ''' returned without reading storage again.
    ''' </summary>
    Private strDelimiter As String = "xxx"
    ''' <summary>
    ''' Here "" is the not-loaded marker, so an empty stored filter is looked up again on every
    ''' read.
    ''' </summary>
    Private strVersandtypFilter As String = ""
    Private strDownloadVerzeichnis As String = "xxx"
    Private strBackupVerzeichnis As String = "xxx"

    Private strFilterVerkehrsnummern As String = "xxx"

    Overrides ReadOnly Property TabItemHeader As String
        Get
            Return "KNV"
        End Get
    End Property


    Public Property VersandTypFilter As String
        Get
            If strVersandtypFilter = "" Then
                strVersandtypFilter = Quatero.Basis.Datentypen.UtilString.NZ(Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("WebShop_KNV_VersandtypFilter", ""), "")
            End If
            Return strVersandtypFilter
        End Get
        Set(ByVal Value As String)
            ' Caches the value, notifies listeners and persists it in one step, so the getter
            ' finds it in the next session.
            strVersandtypFilter = Value
            PropertyChanged("VersandTypFilter")
            Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("WebShop_KNV_VersandtypFilter", Value)
        End Set
    End Property

    Public Property Delimiter As String
        Get
            ' Falls back to ";" when no Vorgaben row exists; the fallback is only cached and not
            ' written to the table.
            If strDelimiter = "xxx" Then
                Using TA As New Quatero.Basis.DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
                    Dim DT As Quatero.Basis.DataSets.tblVorgaben.VorgabenDataTable = TA.GetDataByFeldname(cKNVWebShopDelimiter)
                    If DT.Rows.Count = 0 Then
                        strDelimiter = ";"
                    Else
                        strDelimiter = DT.Rows(0)("Wert")
                    End If
                End Using

            End If
            Return strDelimiter
        End Get
        Set(ByVal Value As String)

            ' Adds the Vorgaben row on the first save or overwrites its Wert, and Update then
            ' writes either change back to the database.
            strDelimiter = Value
            Using TA As New Quatero.Basis.DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter
                Dim DT As Quatero.Basis.DataSets.tblVorgaben.VorgabenDataTable = TA.GetDataByFeldname(cKNVWebShopDelimiter)
                If DT.Rows.Count = 0 Then
                    DT.AddVorgabenRow(cKNVWebShopDelimiter, strDelimiter)
                Else
                    DT.Rows(0)("Wert") = strDelimiter
                End If
                TA.Update(DT)
            End Using

        End Set
    End Property

    Public Property DownloadVerzeichnis As String
        Get
            If strDownloadVerzeichnis = "xxx" Then
                ' Read as stored, with no trailing backslash added here, so it relies on the value
                ' the setter normalized when saving.
                strDownloadVerzeichnis = GetSetting(Quatero.Basis.Registry.RegistryStr.RegistryFirma, "Artikel", "WebShopDownloadPfad" & QuelleID, "")
            End If
            Return strDownloadVerzeichnis
        End Get
        Set(ByVal Value As String)
            ' Appends a backslash so that file names can be concatenated directly; " C:\Orders "
            ' becomes "C:\Orders\", and a value whose trimmed form already ends in "\" is stored
            ' as given, spaces included.
            If Right(Trim(Value), 1) <> "\" Then
                strDownloadVerzeichnis = Trim(Value) & "\"
            Else
                strDownloadVerzeichnis = Value
            End If
            SaveSetting(Quatero.Basis.Registry.RegistryStr.RegistryFirma, "Artikel", "WebShopDownloadPfad" & QuelleID, strDownloadVerzeichnis)
            PropertyChanged("DownloadVerzeichnis")
        End Set
    End Property

    Public Property BackupVerzeichnis As String
        Get
            If strBackupVerzeichnis = "xxx" Then
                ' Goes through the setter rather than the field, so the loaded value is
                ' normalized, written back to the registry and announced; an empty stored value
                ' therefore comes back as "\", not "".
                BackupVerzeichnis = GetSetting(Quatero.Basis.Registry.RegistryStr.RegistryFirma, "Artikel", "WebShopBackupPfad" & QuelleID, "")
            End If
            Return strBackupVerzeichnis
        End Get
        Set(ByVal Value As String)
            If Right(Trim(Value), 1) <> "\" Then
                strBackupVerzeichnis = Trim(Value) & "\"
            Else
                strBackupVerzeichnis = Value
            End If
            SaveSetting(Quatero.Basis.Registry.RegistryStr.RegistryFirma, "Artikel", "WebShopBackupPfad" & QuelleID, strBackupVerzeichnis)
            PropertyChanged("BackupVerzeichnis")
        End Set
    End Property

    ''' <summary>
    ''' Space-separated list of five-character prefixes of ormorderid; ImportDatei imports only
    ''' lines whose order id starts with one of them, and an empty string imports all lines.
    ''' </summary>
    Public Property FilterVerkehrsnummern As String
        Get
            If strFilterVerkehrsnummern = "xxx" Then
                strFilterVerkehrsnummern = GetSetting(Quatero.Basis.Registry.RegistryStr.RegistryFirma, "Artikel", "WebShopFilterVN" & QuelleID, "")
            End If
            Return strFilterVerkehrsnummern
        End Get
        Set(ByVal Value As String)

            strFilterVerkehrsnummern = Value
            SaveSetting(Quatero.Basis.Registry.RegistryStr.RegistryFirma, "Artikel", "WebShopFilterVN" & QuelleID, Value)
            PropertyChanged("FilterVerkehrsnummern")

        End Set
    End Property

    ''' <summary>
    ''' Matches the 2 passed to the base constructor and forms the registry key suffix, as in
    ''' "WebShopDownloadPfad2".
    ''' </summary>
    Overrides Function QuelleID() As Integer
        Return 2
    End Function


    ''' <summary>
    ''' Processes every file in the download folder in the order Directory.GetFiles returns them,
    ''' and always returns 0. Each file is deleted after import, so a later call only sees files
    ''' that arrived since.
    ''' </summary>
    Overrides Function NeueVorgaengeAbrufen() As Integer

        objDTKopf = New tblWebBest_Kopf.WebBest_KopfDataTable
        objDTDetails = New tblWebBest_Details.WebBest_DetailsDataTable

        If Not IO.Directory.Exists(DownloadVerzeichnis) Then
            MkDir(DownloadVerzeichnis)
        End If
        If BackupVerzeichnis <> "" Then
            If Not IO.Directory.Exists(BackupVerzeichnis) Then
                MkDir(BackupVerzeichnis)
            End If
        End If

        Dim Dateien As String() = IO.Directory.GetFiles(DownloadVerzeichnis)
        For Each D As String In Dateien
            ImportDatei(D)
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Treats the first non-empty line as the header and every further imported line as one order
    ''' position. Lines whose first column equals the current order number extend that order, and a
    ''' differing first column saves the previous order and starts a new one. After a parse or read
    ''' error a message is shown and the code still goes on to archive and delete the file.
    ''' </summary>
    Private Sub ImportDatei(ByVal Dateiname As String)
        Dim f As Integer = FreeFile()


        Dim strLine As String = ""
        Dim strKopfZeile As String = ""

        Dim strLineSplit As String()

        Dim strFeldnamen As String()

        ' Maps each header field name, as key, to its zero-based column index, as item. Collection
        ' keys are case-insensitive, and a repeated header name makes Add throw, which the inner
        ' Catch reports.
        Dim colFeldnamen As New Collection

        Dim objWebVorgang As clsWebBestVorgang = Nothing
        Dim strQuellBestellnummer As String = ""

        Dim objWebPosition As clsWebBestPosition

        ' An empty array means no order-number filter, which the import test below reads as
        ' importing every line.
        Dim strFilter As String() = {}
        If FilterVerkehrsnummern <> "" Then
            strFilter = Split(FilterVerkehrsnummern, " ")
        End If

        Try


            ' The whole file is read at once, so the file is not held open while orders are saved.
            Dim strDateiinhalt As List(Of String) = System.IO.File.ReadAllLines(Dateiname, System.Text.Encoding.UTF8).ToList

            Try
                For Each L In strDateiinhalt
                    strLine = L

                    ' Blank lines are skipped without ending the current order.
                    If strLine = "" Then
                        Continue For
                    End If

                    ' Delimiter is cached after its first read, so this does not query the
                    ' database for every line.
                    strLineSplit = Split(strLine, Delimiter)


                    Dim lboolImport As Boolean
                    ' No column can be looked up until the header is known, so the first non-empty
                    ' line is always let through to become the header.
                    If colFeldnamen.Count > 0 Then

                        ' With a filter, a line passes only if its ormorderid starts with one of
                        ' the tokens; the filter "12345 67890" admits "12345-0001" but not
                        ' "54321-0001".
                        lboolImport = strFilter.Length = 0

                        For Each V As String In strFilter
                            If Left(strLineSplit(colFeldnamen("ormorderid")), 5) = V Then
                                lboolImport = True
                            End If
                        Next

                        ' The shipping-type filter excludes rather than admits: a line whose
                        ' shippingtype equals it is dropped even if it passed the order-number
                        ' filter.
                        If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(VersandTypFilter) Then
                            If strLineSplit(colFeldnamen("shippingtype")) = VersandTypFilter Then
                                lboolImport = False
                            End If
                        End If

                    Else
                        lboolImport = True
                    End If

                    If lboolImport = True Then

                        ' Column 0 is compared with the stored ormorderid value, so a line with
                        ' the same first column only adds a position. The header line also enters
                        ' here because the stored number is still "".
                        If strQuellBestellnummer <> strLineSplit(0) Then
                            If colFeldnamen.Count = 0 Then
                                'Es wird ein Kopfzeile erwartet
                                strKopfZeile = strLine
                                strFeldnamen = strLineSplit

                                For Each strFeld As String In strFeldnamen
                                    ' The key is the field name and the item is the count taken
                                    ' before adding, so the first field gets 0, the second gets 1,
                                    ' and so on.
                                    colFeldnamen.Add(colFeldnamen.Count, strFeld)
                                Next

                                If Not colFeldnamen.Contains("ormorderid") Then
                                    MsgBox("Ungültige Bestelldatei" & vbNewLine & Dateiname & vbNewLine & "Feld ormorderid nicht vorhanden!")
                                    ' Leaves the loop before any order is created; the file is
                                    ' still archived and deleted below.
                                    Exit For
                                End If

                            Else

                                'Bestellung speichern
                                If Not objWebVorgang Is Nothing Then
                                    ' The previous order is saved only now, after all of its lines
                                    ' have been added as positions.
                                    objWebVorgang.SaveToDB()
                                End If

                                'Nächste Bestellung
                                objWebVorgang = New clsWebBestVorgang(Me, Me.ID)
                                NeueBestellvorgaenge.Add(objWebVorgang)

                                ' Setting this keeps following lines with the same first column in
                                ' this order, and it lets the position block below run.
                                strQuellBestellnummer = strLineSplit(colFeldnamen("ormorderid"))

                                'Kopfdaten auswerten
                                objWebVorgang.Quell_BestellungNr = ""
                                objWebVorgang.Bemerkung = strLineSplit(colFeldnamen("comments"))
                                objWebVorgang.Bestelldatum = strLineSplit(colFeldnamen("timeplaced"))

                                'Hauptkunde
                                objWebVorgang.Kunde = New clsWebBestAdresse(1, objWebVorgang)
                                objWebVorgang.Kunde.Anrede = strLineSplit(colFeldnamen("rechnungaddresstitle"))
                                objWebVorgang.Kunde.Anrede_Titel = ""
                                objWebVorgang.Kunde.SuchName = strLineSplit(colFeldnamen("rechnungaddresslastname")) & ", " & strLineSplit(colFeldnamen("rechnungaddressfirstname"))
                                objWebVorgang.Kunde.Name1 = strLineSplit(colFeldnamen("rechnungaddressfirstname")) & " " & strLineSplit(colFeldnamen("rechnungaddresslastname"))
                                objWebVorgang.Kunde.Name2 = ""
                                objWebVorgang.Kunde.Strasse = strLineSplit(colFeldnamen("rechnungaddressstreet")) & " " & strLineSplit(colFeldnamen("rechnungaddresshousenumber"))
                                ' The country is fixed to "D"; the address fields are copied from
                                ' the billing columns without checks.
                                objWebVorgang.Kunde.Land = "D"
                                objWebVorgang.Kunde.PLZ = strLineSplit(colFeldnamen("rechnungaddresszipcode"))
                                objWebVorgang.Kunde.Ort = strLineSplit(colFeldnamen("rechnungaddresscity"))
                                objWebVorgang.Kunde.Telefon = strLineSplit(colFeldnamen("rechnungaddressphonenumber"))
                                objWebVorgang.Kunde.eMail = strLineSplit(colFeldnamen("rechnungaddressemail"))
                                objWebVorgang.Kunde.Kostenstelle = strLineSplit(colFeldnamen("rechnungaddresscostcenter"))
                                objWebVorgang.Kunde.Postfach = strLineSplit(colFeldnamen("postNummer"))
                                objWebVorgang.Kunde.PackstationNr = strLineSplit(colFeldnamen("packstationnummber"))

                                ' A separate delivery address is built only when a delivery street
                                ' is given; otherwise Lieferadresse is not assigned here.
                                If strLineSplit(colFeldnamen("lieferadressestreet")) <> "" Then

                                    objWebVorgang.Lieferadresse = New clsWebBestAdresse(2, objWebVorgang)
                                    objWebVorgang.Lieferadresse.Anrede = strLineSplit(colFeldnamen("lieferadressetitle"))
                                    objWebVorgang.Lieferadresse.Anrede_Titel = ""
                                    objWebVorgang.Lieferadresse.SuchName = strLineSplit(colFeldnamen("lieferadresselastname")) & ", " & strLineSplit(colFeldnamen("lieferadressefirstname"))
                                    objWebVorgang.Lieferadresse.Name1 = strLineSplit(colFeldnamen("lieferadressefirstname")) & " " & strLineSplit(colFeldnamen("lieferadresselastname"))
                                    objWebVorgang.Lieferadresse.Name2 = ""
                                    objWebVorgang.Lieferadresse.Strasse = strLineSplit(colFeldnamen("lieferadressestreet")) & " " & strLineSplit(colFeldnamen("lieferadressehousenumber"))
                                    objWebVorgang.Lieferadresse.Land = "D"
                                    objWebVorgang.Lieferadresse.PLZ = strLineSplit(colFeldnamen("lieferadressezipcode"))
                                    objWebVorgang.Lieferadresse.Ort = strLineSplit(colFeldnamen("lieferadressecity"))
                                    objWebVorgang.Lieferadresse.Telefon = strLineSplit(colFeldnamen("lieferadressephonenumber"))
                                    objWebVorgang.Lieferadresse.eMail = strLineSplit(colFeldnamen("lieferadresseemail"))
                                    objWebVorgang.Lieferadresse.Kostenstelle = strLineSplit(colFeldnamen("lieferadressecostcenter"))

                                End If

                            End If
                        End If

                        'Positions-Daten

                        'Nur werteun, wenn alle Feldnamen importiert wurden
                        If strQuellBestellnummer <> "" Then

                            ' Runs for every imported line after the header, including the line
                            ' that opened the order, so each data line yields one position.
                            objWebPosition = New clsWebBestPosition(objWebVorgang, Nothing, QuelleVersendetImmer)
                            Dim strTemp As String
                            strTemp = strLineSplit(colFeldnamen("isbn"))
                            objWebPosition.AdrNrLieferant = Belletra.Basis.Variables.GlobalVar.KNV_AdressNr
                            objWebPosition.EAN = strTemp
                            strTemp = strLineSplit(colFeldnamen("quantity"))
                            ' Val reads the leading number and stops at the first character it
                            ' cannot read; "3" gives 3, "2,5" gives 2 and "" gives 0.
                            objWebPosition.Bestellmenge = Val(strTemp)
                            ' When the source always ships the goods itself, the supplier quantity
                            ' is not assigned here; otherwise the full order quantity is ordered
                            ' from the supplier.
                            If QuelleVersendetImmer = False Then
                                objWebPosition.BestellmengeBeiLieferant = objWebPosition.Bestellmenge
                            End If

                            strTemp = strLineSplit(colFeldnamen("knvnumber"))

                            ' Text columns are cut to fixed lengths with Left; a 40-character KNV
                            ' number keeps its first 30 characters.
                            objWebPosition.BestellNummer = Left(strTemp, 30)
                            strTemp = strLineSplit(colFeldnamen("producttitle"))
                            objWebPosition.Bezeichnung = Left(strTemp, 100)
                            strTemp = strLineSplit(colFeldnamen("rechnungaddresslocation"))
                            objWebPosition.Abteilung = Left(strTemp, 50)
                            strTemp = strLineSplit(colFeldnamen("rechnungaddresscostcenter"))
                            objWebPosition.KST = Left(strTemp, 10)
                            strTemp = strLineSplit(colFeldnamen("vattype"))
                            ' "full" gives VAT id 1 and "reduced" gives 2; any other value,
                            ' including an empty one, also falls back to 1.
                            If strTemp = "full" Then
                                objWebPosition.MWSTID = 1
                            ElseIf strTemp = "reduced" Then
                                objWebPosition.MWSTID = 2
                            Else
                                objWebPosition.MWSTID = 1
                            End If

                            strTemp = strLineSplit(colFeldnamen("discount"))
                            ' The discount arrives as a percentage and is stored as a fraction:
                            ' "10" becomes 0.1, while "7,5" becomes 0.07 because Val stops at the
                            ' comma.
                            objWebPosition.Rabatt = Val(strTemp) / 100

                            strTemp = strLineSplit(colFeldnamen("orderitemunitprice"))
                            objWebPosition.VKBrutto = strTemp
                            ' Stock booking is allowed exactly when the source does not always
                            ' ship the goods itself.
                            objWebPosition.LagerbuchungMoeglich = QuelleVersendetImmer = False
                            objWebPosition.LagerbuchungMoeglich = QuelleVersendetImmer = False
                            strTemp = strLineSplit(colFeldnamen("businessstatus"))
                            objWebPosition.VerarbStatusLieferant = Left(strTemp, 20)
                            strTemp = strLineSplit(colFeldnamen("producttype"))
                            objWebPosition.Produkttyp = Left(strTemp, 20)
                            strTemp = strLineSplit(colFeldnamen("paymenttype"))
                            objWebPosition.Zahlart = Left(strTemp, 20)

                            ' A position with neither an EAN nor a KNV number is dropped, and the
                            ' empty Then branch is where it is skipped.
                            If Quatero.Basis.Datentypen.UtilString.NZ(objWebPosition.EAN, "") = "" AndAlso _
                                Quatero.Basis.Datentypen.UtilString.NZ(objWebPosition.BestellNummer, "") = "" Then
                            Else
                                objWebVorgang.Positionen.Add(objWebPosition)
                            End If

                        End If
                    Else
                    End If

                Next

                ' Saves the last order of the file, because no following order line triggers the
                ' save above for it.
                If Not objWebVorgang Is Nothing Then
                    objWebVorgang.SaveToDB()
                End If

            Catch ex As Exception

                ' Orders saved before the error stay saved, but the order being built when the
                ' error occurred is not saved.
                MsgBox("Fehler beim verarbeiten der Bestelldatei. Format falsch?" & ex.Message)


            End Try

            FileClose(f)

        Catch ex As Exception
            MsgBox("Fehler beim Öffnen: " & ex.Message)
        End Try

        ' Copies the file only if the backup folder has no file of the same name yet, so an
        ' earlier archived copy is never overwritten and the new file is then deleted without a
        ' copy.
        If BackupVerzeichnis <> "" Then
            If Not IO.File.Exists(BackupVerzeichnis & IO.Path.GetFileName(Dateiname)) Then
                Try
                    FileCopy(Dateiname, BackupVerzeichnis & IO.Path.GetFileName(Dateiname))
                Catch ex As Exception
                    MsgBox("Fehler beim Archivieren: " & ex.Message)
                End Try
            End If
        End If

        ' The read-only flag is cleared first because deleting a read-only file fails; an error
        ' from Kill is not caught here and leaves this method.
        RemoveWriteProtection(Dateiname)
        Kill(Dateiname)
    End Sub

    ''' <summary>
    ''' Returns False when the file does not exist or changing the attribute throws, and True
    ''' otherwise, including when the file was not read-only.
    ''' </summary>
    Public Function RemoveWriteProtection(ByVal sFile As String) As Boolean
        Dim bReturn As Boolean = True

        If Not System.IO.File.Exists(sFile) Then
            bReturn = False
        Else
            Dim oFile = New System.IO.FileInfo(sFile)
            With oFile
                Try
                    ' Prüfen auf Schreibschutz
                    If (.Attributes And System.IO.FileAttributes.ReadOnly) Then
                        ' Xor clears only the ReadOnly bit and keeps the other attributes; it runs
                        ' only when that bit is set, so it never sets the flag.
                        .Attributes = .Attributes Xor System.IO.FileAttributes.ReadOnly
                    End If
                Catch ex As Exception
                    bReturn = False
                End Try
            End With
        End If

        Return bReturn
    End Function

    Overrides Sub SaveOptions()
        MyBase.SaveOptions()

    End Sub

    Overrides Sub LoadOptions()
        MyBase.LoadOptions()
    End Sub

    Public Sub New()
        ' Default construction loads positions.
        Me.New(True)
    End Sub
    ''' <summary>
    ''' Passes source id 2 and the header "KNV" to the base class, the same values that QuelleID and
    ''' TabItemHeader return.
    ''' </summary>
    Public Sub New(ByVal PositionenLaden As Boolean)
        MyBase.New(2, "KNV", PositionenLaden)
    End Sub


End Class
