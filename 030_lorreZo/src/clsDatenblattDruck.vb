' Supplies the data for printing address data sheets. The constructor stores a ready command for
' real printing. GetDataSet passes that command to the base LoadDaten, while GetDesignDataSet
' passes a built-in sample query over the address table. getSQLCommand picks between the two, so
' the designer can work without any command from the caller.
Imports System.Data.SqlClient
Imports combit.ListLabel25
Imports Quatero.Basis.Datenbank

Public Class clsDatenblattDruck
    Inherits clsDruckvorlage

    ''' <summary>
    ''' Caller's command for real printing; getSQLCommand returns it unchanged.
    ''' </summary>
    Private objCmdData As System.Data.SqlClient.SqlCommand

    Public Overrides Function GetDataSet() As DataSet
        Return LoadDaten(getSQLCommand(False))
    End Function

    Public Overrides Function GetDesignDataSet() As DataSet
        Return LoadDaten(getSQLCommand(True))
    End Function
    ''' <summary>
    ''' Design mode puts a sample query into a newly created general command. Otherwise the stored
    ''' command is returned, and the new command is left unused.
    ''' </summary>
    Private Function getSQLCommand(ByVal Design As Boolean) As SqlClient.SqlCommand
        'Erstellt einen General SQLCommand
        Dim xCmd As SqlClient.SqlCommand = createSQLCommand()

        'Holt sich einen Adress Datensatz
        If Design Then
            ' Takes five addresses; there is no ORDER BY, so the server picks which five. Bit
            ' columns become int. Bonität label and colour come from the first Bonitätsgruppen row
            ' with the same Stufe. The twelve Userdef.Bezeichnung columns repeat the same labels
            ' on every row, looked up by number. The left join keeps addresses without an
            ' AdressenUserdef row. Their values come out NULL, except Userdef11 and Userdef12:
            ' these are read as dates, fall back to the fixed date literal, and print as
            ' dd.mm.yyyy.
            xCmd.CommandText = " SELECT TOP 5 Adressen.Gruppe As AdrGruppe, Adressen.Nummer As AdrNummer, " _
                                & " Adressen.Anrede, Adressen.SuchName, Adressen.Name1, Adressen.Name2, Adressen.Strasse AS Straße, Adressen.Strasse, Adressen.Land, " _
                                & " Adressen.PLZ, Adressen.Ort, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil,  " _
                                & " Adressen.Name3, Adressen.eMail, Adressen.Website, Adressen.Anrede, Adressen.zuHänden, Adressen.BankName, Adressen.BankKontoNummer,  " _
                                & " Adressen.BLZ, Adressen.BIC, Adressen.IBAN, Adressen.KontoInhaber,   " _
                                & " Convert(int, Adressen.Bankeinzung) As [Konto.Bankeinzug], Adressen.Bearbeiter, CONVERT(varchar(10), Adressen.Anlagedatum, 104) As Anlagedatum,   " _
                                & " Adressen.Briefanrede,  Adressen.Bemerkung As InterneBemerkung, " _
                                & " Adressen.FibuKontonummer, Adressen.GegenKonto, Convert(int, Adressen.Markiert) As [Markiert],   " _
                                & " Convert(int, Adressen.Mahnen) As [Zahlung.Mahnen],   " _
                                & " Adressen.Zahlungsfrist, Adressen.Skontofrist, Adressen.Skonto, " _
                                & " Adressen.Bonität As [Bonität.Stufe],  " _
                                & " (SELECT TOP 1 Bezeichnung FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Bezeichnung], " _
                                & " (SELECT TOP 1 Ampelfarbe FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Ampelfarbe], " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=1) As [Userdef.Bezeichnung1],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=2) As [Userdef.Bezeichnung2],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=3) As [Userdef.Bezeichnung3],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=4) As [Userdef.Bezeichnung4],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=5) As [Userdef.Bezeichnung5],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=6) As [Userdef.Bezeichnung6],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=7) As [Userdef.Bezeichnung7],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=8) As [Userdef.Bezeichnung8],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=9) As [Userdef.Bezeichnung9],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=10) As [Userdef.Bezeichnung10],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=11) As [Userdef.Bezeichnung11],  " _
                                & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Nummer=12) As [Userdef.Bezeichnung12],  " _
                                & " AdressenUserdef.Userdef1 As [Userdef.Wert1], AdressenUserdef.Userdef2 As [Userdef.Wert2], AdressenUserdef.Userdef3 As [Userdef.Wert3], " _
                                & " AdressenUserdef.Userdef4 As [Userdef.Wert4], AdressenUserdef.Userdef5 As [Userdef.Wert5], AdressenUserdef.Userdef6 As [Userdef.Wert6], " _
                                & " AdressenUserdef.Userdef7 As [Userdef.Wert7], AdressenUserdef.Userdef8 As [Userdef.Wert8], AdressenUserdef.Userdef9 As [Userdef.Wert9], " _
                                & " AdressenUserdef.Userdef10 As [Userdef.Wert10],  " _
                                & " CONVERT(varchar(10), isnull(AdressenUserdef.Userdef11, '1900-01-01T00:00:00'), 104) As [Userdef.Wert11], " _
                                & " CONVERT(varchar(10), isnull(AdressenUserdef.Userdef12, '1900-01-01T00:00:00'), 104) As [Userdef.Wert12] " _
                                & " FROM Adressen " _
                                & " LEFT OUTER JOIN AdressenUserdef ON AdressenUserdef.AdrNummer=Adressen.Nummer AND AdressenUserdef.AdrGruppe=Adressen.Gruppe "

        Else
            ' Without a caller command, Nothing is passed on to LoadDaten.
            If Me.objCmdData Is Nothing Then
                Return Nothing
            Else
                Return Me.objCmdData
            End If

        End If
        ' Reached only in design mode, because the other branch returns earlier.
        Return xCmd
    End Function

    Sub New(ByVal objcmd As SqlCommand)
        ' Registers the template: an identifier, the name AdressenDatenblatt, its .LST project
        ' path and the List project type.
        MyBase.New(10008, "AdressenDatenblatt", "$Daten$Formular\AdressenDatenblatt.LST", combit.ListLabel25.LlProject.List)
        objCmdData = objcmd
    End Sub

End Class
