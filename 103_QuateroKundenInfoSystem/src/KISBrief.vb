' Holds one short letter to a customer and fills it from the database on demand. The constructor
' sets only the keys BriefID, KundenNr and KundenGruppe. Nachlesen then reads the letter from
' KurzBriefBrief and this customer's recipient fields from KurzBriefUser through KISConnect's
' shared connector. Dates start as 12/31/1899, which the formatting functions turn into an empty
' string, so an unread or null date shows blank. ShowBrief opens the short-letter window and
' selects the letter there by its ID.
Imports Quatero.Basis.Datentypen

''' <summary>
''' A short letter (KurzBriefBrief) written to the customer, with the recipient data of
''' KurzBriefUser once Nachlesen has read it.
''' </summary>
Public Class KISBrief

    Public Property BriefID As Integer
    Public Property KundenNr As Integer
    Public Property KundenGruppe As Integer
    ''' <summary>
    ''' The date defaults here and in Nachlesen use 12/31/1899 as the mark for "no date". DatumText
    ''' checks for exactly this value, so any other default would show as a real date.
    ''' </summary>
    Public Property Datum As Date = #12/31/1899#
    Public Property Betreff As String = ""
    Public Property Sachbearbeiter As String
    Public Property UnserZeichen As String
    Public Property UnsereNachrichtVom As Date = #12/31/1899#
    Public Property IhrZeichen As String
    Public Property IhreNachrichtVom As Date = #12/31/1899#
    Public Property RegieVorgang As String
    Public Property ProjektVorgang As String
    Public Property BestellVorgang As String
    Public Property RTF As String
    Public Property Anrede As String
    Public Property Name1 As String
    Public Property Name2 As String
    Public Property Name3 As String
    Public Property zuHänden As String
    Public Property Straße As String
    Public Property PLZ As String
    Public Property Ort As String
    Public Property Land As String
    Public Property Tel As String
    Public Property Fax As String
    Public Property eMail As String

    Public Sub New(ByVal BriefID As Integer, ByVal KundenNr As Integer, ByVal KundenGruppe As Integer)
        Me.BriefID = BriefID
        Me.KundenNr = KundenNr
        Me.KundenGruppe = KundenGruppe
    End Sub

    Public Sub Nachlesen()
        ' The LEFT JOIN keeps the letter's own fields even when KurzBriefUser has no row for this
        ' customer; the recipient columns then come back null and are read as empty strings.
        ' Because the join also matches KundenNr, a letter with several recipients yields only
        ' this customer's row.
        Dim cmd As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT b.*, u.Anrede, u.Name1, u.Name2, u.Name3, u.zuHänden, u.Straße, u.PLZ, u.Ort, u.Land, u.Tel, u.Fax, u.eMail, " &
                          "u.IhrZeichen, u.IhreNachricht FROM KurzBriefBrief b LEFT JOIN KurzBriefUser u ON u.BriefId=b.BriefID AND u.KundenNr=@KundenNr " &
                          "WHERE b.BriefID=@BriefID"
        cmd.Parameters.AddWithValue("@BriefID", BriefID)
        cmd.Parameters.AddWithValue("@KundenNr", KundenNr)
        Dim dt As DataTable = KISConnect.SqlConnector.GetData(cmd)
        ' When the letter is not found, every property keeps its earlier value, such as the
        ' defaults set at construction.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return
        Dim rw As DataRow = dt.Rows(0)
        Datum = UtilDate.NZ(rw("Datum"), #12/31/1899#)
        Betreff = UtilString.NZ(rw("Betreff"))
        Sachbearbeiter = UtilString.NZ(rw("Sachbearbeiter"))
        UnserZeichen = UtilString.NZ(rw("UnserZeichen"))
        ' The column is UnsereNachricht but it fills UnsereNachrichtVom, just as IhreNachricht
        ' fills IhreNachrichtVom below.
        UnsereNachrichtVom = UtilDate.NZ(rw("UnsereNachricht"), #12/31/1899#)
        RegieVorgang = UtilString.NZ(rw("RegieVorgang"))
        ProjektVorgang = UtilString.NZ(rw("ProjektVorgang"))
        BestellVorgang = UtilString.NZ(rw("BestellVorgang"))
        RTF = UtilString.NZ(rw("RTF"))
        Anrede = UtilString.NZ(rw("Anrede"))
        Name1 = UtilString.NZ(rw("Name1"))
        Name2 = UtilString.NZ(rw("Name2"))
        Name3 = UtilString.NZ(rw("Name3"))
        zuHänden = UtilString.NZ(rw("zuHänden"))
        Straße = UtilString.NZ(rw("Straße"))
        PLZ = UtilString.NZ(rw("PLZ"))
        Ort = UtilString.NZ(rw("Ort"))
        Land = UtilString.NZ(rw("Land"))
        Tel = UtilString.NZ(rw("Tel"))
        Fax = UtilString.NZ(rw("Fax"))
        eMail = UtilString.NZ(rw("eMail"))
        IhrZeichen = UtilString.NZ(rw("IhrZeichen"))
        IhreNachrichtVom = UtilDate.NZ(rw("IhreNachricht"), #12/31/1899#)
    End Sub

    ''' <summary>
    ''' The marker date gives an empty string. Any other date gives ToShortDateString in the current
    ''' culture's format.
    ''' </summary>
    Private Shared Function DatumText(ByVal Wert As Date) As String
        If Wert = #12/31/1899# Then Return ""
        Return Wert.ToShortDateString
    End Function

    Public Function GetDatumFormatted() As String
        Return DatumText(Datum)
    End Function

    Public Function GetUnsereNachrichtVomFormatted() As String
        Return DatumText(UnsereNachrichtVom)
    End Function

    Public Function GetIhreNachrichtVomFormatted() As String
        Return DatumText(IhreNachrichtVom)
    End Function

    ''' <summary>
    ''' Opens the short-letter window (003) for the customer with this letter selected.
    ''' </summary>
    Public Sub ShowBrief()
        Dim frm As New Quatero.Textverarbeitung.KurzBrief.frmKurzBriefMain(KundenNr, KundenGruppe)
        frm.Show()
        frm.ZeileSuchenMakierenBrief(CStr(BriefID))
    End Sub

End Class
