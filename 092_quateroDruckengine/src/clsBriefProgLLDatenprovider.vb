' Supplies letter-specific data to the print engine on top of the general list-and-label data
' provider, reading everything from the first row of the first table in KopfDaten. Setting the PDF
' file name can also record a hyperlink row for the customer. The Docbox and ELO archiving methods
' use the same header row for customer, project and order fields. The e-mail recipient and default
' PDF paths are derived from that row as well, so any member that reads KopfDaten expects table 0
' to hold at least one row.
Option Compare Text

Imports Quatero.Docbox.Allgemein.StrukturBase
Imports Quatero.Adressen.Allgemein
Imports Quatero.Docbox
Imports Quatero.Elo
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine.modDruckengine

Public Class clsBriefProgLLDatenprovider
    Inherits clsAllgemeinerLLDatenProvider

    Public Overrides Property PDFDateiname As String
        Get
            Return MyBase.PDFDateiname
        End Get
        Set(value As String)
            MyBase.PDFDateiname = value
            ' When the setting BriefPDFAutomHyperlink is on, each assignment inserts a new row
            ' into AdressenHyperlinks in address group 1, so assigning the same name twice stores
            ' it twice.
            If VorgabeBool.GetVorgabewert("BriefPDFAutomHyperlink", False) Then
                Dim iAdrNr = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("KundenNr"))
                Dim strBezeichnung = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Betreff"))
                ' A subject longer than 30 characters is cut to its first 29, so a 40-character
                ' subject keeps 29. An empty subject becomes "Brief", so the insert depends only
                ' on a nonzero customer number and a non-empty file name.
                If strBezeichnung.Length > 30 Then strBezeichnung = strBezeichnung.Substring(0, 29)
                If strBezeichnung = "" Then strBezeichnung = "Brief"
                ' PDFDateiname here goes through the getter, which returns the value just passed
                ' to the base.
                If iAdrNr <> 0 AndAlso strBezeichnung <> "" AndAlso PDFDateiname <> "" Then

                    With New SqlShortInsert
                        .TableName = "AdressenHyperlinks"
                        .AddFeldWithValue("AdrGruppe", 1)
                        .AddFeldWithValue("AdrNummer", iAdrNr)
                        .AddFeldWithValue("Bezeichnung", strBezeichnung)
                        .AddFeldWithValue("Hyperlink", PDFDateiname)
                        .Execute()
                    End With
                End If
            End If
        End Set
    End Property

    Public Sub New()
        MyBase.New()

    End Sub
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String)
        MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung)
    End Sub
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal KopfDaten As DataSet, ByVal DetailDaten As DataSet, ByVal Ausgabebezeichnung As String, ByVal DatenFürDateinameerzeugung As Boolean)
        MyBase.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung, DatenFürDateinameerzeugung)
    End Sub
    Public Overrides Function AusdruckInDocBoxArchivieren(CurrentDocboxProvider As Docbox.ArchivProvider, PDFDateiname As String) As Boolean
        ' Both input checks show a message box and return False before any header data is read.
        If UtilString.IsStringLeer(PDFDateiname) Then
            MsgBox("Es wurde keine PDF Datei an die Docbox Archivierung übergeben!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Druckengine Hinweis")
            Return False
        End If
        If CurrentDocboxProvider Is Nothing Then
            MsgBox("Es wurde kein DocboxArchivProvider übergeben!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Druckengine Hinweis")
            Return False
        End If

        'Archvierung......................................
        Dim iAdrNr = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("KundenNr"))
        Dim iAdrGr = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("KundenGr"))
        Dim strBestellVorgang = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("BestellVorgang"))
        Dim strProjektVorgang = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("ProjektVorgang"))
        Dim strRegieVorgang = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("RegieVorgang"))
        Dim iBriefNummer = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("ID"))
        Dim objAdressat As Adresse = Nothing
        Dim objPersonal As Adresse = Nothing
        ' A number of zero or less leaves both addresses Nothing. Group Personal fills the
        ' personnel slot, and every other group value is loaded as a customer address.
        If iAdrNr > 0 Then
            If iAdrGr = AdrGruppe.Personal Then
                objPersonal = New Adresse(iAdrNr, AdrGruppe.Personal)
                objPersonal.Nachlesen()
            Else
                objAdressat = New Adresse(iAdrNr, AdrGruppe.Kunde)
                objAdressat.Nachlesen()
            End If
        End If

        ' The archive entry is dated today, not with any date from the letter. RegieVorgang
        ' becomes the transaction number and the letter's ID becomes the document type number.
        Dim tmpTyp As New DocboxSchriftverkehrTyp
        With tmpTyp
            .Adr = objAdressat
            .AdrBaustelle = Nothing
            .Personal = objPersonal
            .Datum = Date.Today
            .ProjektNr = strProjektVorgang
            .VorgangsNr = strRegieVorgang
            .BestellNr = strBestellVorgang
            .DokumentTyp = SchriftverkehrDokumentenTyp.Brief
            .DokumentTypNummer = CStr(iBriefNummer)
        End With

        Dim blnoK = CurrentDocboxProvider.Archiviere_Schriftverkehr(tmpTyp, PDFDateiname)
        If blnoK Then Return True

        ' Only a False result from the Docbox provider reaches this message.
        MsgBox("Bei der Archivierung ist ein Problem aufgetreten!" & vbNewLine _
                              & "Dokument wurde nicht archiviert.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Quatero Docbox Archivierung")
        Return False
    End Function
    Public Overrides Function AusdruckInELOArchivieren(objELO As Elo.ELO) As Boolean
        Return ELOArchivieren(objELO)
    End Function
    Public Overrides Function AusdruckInELOArchivieren(objELO As Elo.ELO, PDFDateiname As String) As Boolean
        Return ELOArchivieren(objELO, PDFDateiname)
    End Function
    Private Function ELOArchivieren(objELO As Elo.ELO, Optional PDFDateiname As String = Nothing) As Boolean
        ' blnPDF is True whenever a file name is passed, even an empty string, because only
        ' Nothing counts as no PDF.
        Dim blnPDF As Boolean = IIf(PDFDateiname Is Nothing, False, True)

        Dim iAdrNr = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("KundenNr"))
        Dim strName1 = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Anschrift.Name1"))
        Dim strName2 = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Anschrift.Name2"))
        Dim strSuchname = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("Anschrift.Suchname"))
        Dim strBestellVorgang = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("BestellVorgang"))
        Dim strProjektVorgang = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("ProjektVorgang"))
        ' If the project number is empty, the RegieVorgang value is keywording as the project
        ' instead.
        If UtilString.IsStringLeer(strProjektVorgang) Then
            strProjektVorgang = UtilString.NZ(KopfDaten.Tables(0).Rows(0)("RegieVorgang"))
        End If

        ' The customer's register is looked up from number and name fields, and its DocumentName
        ' serves as title and keyword text.
        Dim objRegister = objELO.GetRigisterZuKunde(CStr(iAdrNr), strName1, strName2, strSuchname)
        objELO.Verschlagworten_EvrovanWord("Brief " & objRegister.DocumentName, objRegister.DocumentName, objRegister.DocumentName,
                              CStr(iAdrNr), CStr(Date.Today), blnPDF, strProjektVorgang, strBestellVorgang)
        If blnPDF Then
            ' The local PDF is deleted only after the ELO postbox accepts it. On failure the file
            ' stays and a message is shown, but filing continues and the function still returns
            ' True.
            If objELO.ELOObject.AddPostboxFile(PDFDateiname) Then
                System.IO.File.Delete(PDFDateiname)
            Else
                MsgBox("Beim hinzufügen der PDF Datei zu ELO ist ein Fehler aufgetreten!" & vbNewLine & PDFDateiname, MsgBoxStyle.Critical)
            End If
        End If

        objELO.Ablegen_EvrovanWord(objRegister.Register, "")
        Return True
    End Function

    Public Overrides Property eMailEmpfänger As String()
        Get
            If Not KopfDaten Is Nothing Then
                ' When header data exists, the single address from Anschrift.eMail is returned and
                ' any value assigned through the setter is ignored.
                Return New String() {KopfDaten.Tables(0).Rows(0)("Anschrift.eMail").ToString}
            Else
                Return MyBase.eMailEmpfänger
            End If
        End Get
        Set(value As String())
            MyBase.eMailEmpfänger = value
        End Set
    End Property

    Public Overrides Function DefaultPDFDateiname() As String
        Dim iAdrNr = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("KundenNr"))
        ' Customer 4711 gives DatenPfad & "Briefe\4711\" followed by today's date as six digits
        ' yyMMdd and "_.pdf", so all letters for one customer on one day share this default name.
        Return ProgVars.DatenPfad & "Briefe\" & iAdrNr & "\" & Format(Date.Today, "yyMMdd") & "_.pdf"

    End Function
    Public Overrides Function DefaultPDFDateinameFürMail() As String
        Dim iAdrNr = UtilInt.NZ(KopfDaten.Tables(0).Rows(0)("KundenNr"))
        ' Same folder scheme as DefaultPDFDateiname, with "eMail_" placed before the date.
        Return ProgVars.DatenPfad & "Briefe\" & iAdrNr & "\eMail_" & Format(Date.Today, "yyMMdd") & "_.pdf"
    End Function

End Class
