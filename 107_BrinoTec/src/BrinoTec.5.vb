' Describes a set of stored procedures as data. One Shared function creates a registration object,
' adds one entry per procedure and returns the object. Each entry gives the procedure name twice,
' plus one string listing the parameters in T-SQL declaration form, where tabs and spaces serve
' only for alignment. Neighbouring entries form groups that share a common leading block of
' parameters, so when editing, the position of each argument is the contract to keep. Most entries
' close with an int @rc and an nvarchar(MAX) @FehlerTxt, both OUTPUT.
Option Explicit On
Option Strict Off

Partial Public Class BrinoTec

#Region "RegisterStoredProcDLL"
    ''' <summary>
    ''' Private and Shared, so it is reached only from inside BrinoTec and needs no instance. Each
    ''' call constructs a new object and fills it from literals alone. No field, argument or outside
    ''' state enters, so every call yields the same entries, and the caller owns the object it gets
    ''' back. Nothing in this method parses or checks the parameter text, so a misspelt type or a
    ''' missing comma passes through unchanged.
    ''' </summary>
    Private Shared Function GetStoredProcLibStoreds() As evrovanRegisterAssembly
        ' The first string names this class in a dotted, bracketed form, and the other two name a
        ' register and an unregister routine; the first of these matches this region's name. The
        ' parameter strings below are joined with both & and +. Every operand is a String literal
        ' or vbTab, so both operators give the same text. With Option Strict Off, though, a number
        ' joined in with + is handled as numeric addition rather than text joining, so & is the
        ' operator to keep using.
        Dim RetvalStoredProcLib As New evrovanRegisterAssembly("BrinoTec.[BrinoTec.BrinoTec]", _
                                                            "RegisterStoredProcDLL", _
                                                            "UnregisterStoredProcDLL")

        'Datanorm
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NETDatanormEinlesen", "NETDatanormEinlesen", "@DateiName nvarchar(4000)," & _
                                                                                                                 "@Truncate  bit," & _
                                                                                                                 "@CheckOnly bit"))

        'SMS
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("SMS_Send", "SMS_Send", "@Username" & vbTab & "nvarchar(40),@Password" & vbTab & "nvarchar(40),@TelefonNr" & vbTab & "nvarchar(50),@SenderNr" & vbTab & "nvarchar(50),@Nachricht" & vbTab & "nvarchar(MAX),@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))
        ' Unlike SMS_Send just above, this entry has no @rc/@FehlerTxt pair. Its only output is
        ' @userID, declared last, after the same two nvarchar(40) credentials that every SMS entry
        ' takes first. A caller therefore gets no error text back from this procedure through its
        ' parameters.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("SMS_Login", "SMS_Login", "@Username" & vbTab & "nvarchar(40),@Password" & vbTab & "nvarchar(40),@userID" & vbTab & "int OUTPUT"))
        ' The same two nvarchar(40) credentials come first and are the only inputs. Two int
        ' outputs, @AnzGesendet and @AnzGuthaben, follow, and then the usual @rc and @FehlerTxt,
        ' so all four remaining parameters return values. The first part of the string aligns with
        ' runs of spaces and the @rc part with tabs; both are only whitespace between a name and
        ' its type.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("SMS_VerbindungsLog", "SMS_VerbindungsLog", "@Username      nvarchar(40),@Password      nvarchar(40),@AnzGesendet   int             OUTPUT,@AnzGuthaben   int             OUTPUT,@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))
        ' Only the two nvarchar(40) credentials go in, and only @rc and @FehlerTxt come back. The
        ' tail is written exactly as in SMS_Send and SMS_VerbindungsLog, so these three entries
        ' end with the same pair of outputs in the same order.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("SMS_SendUmstellungsAntrag", "SMS_SendUmstellungsAntrag", "@Username" & vbTab & "nvarchar(40),@Password" & vbTab & "nvarchar(40),@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        'Bugzilla
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "Bugzilla_Send", "Bugzilla_Send", _
                                            "@Firma" & vbTab & vbTab & vbTab & "int," + _
                                            "@UserID" & vbTab & vbTab & "int," + _
                                            "@component_id" & vbTab & "int," + _
                                            "@cf_info" & vbTab & vbTab & "nvarchar(255)," + _
                                            "@bug_id" & vbTab & vbTab & "bigint          OUTPUT," + _
                                            "@AnzVorher" & vbTab & vbTab & "int             OUTPUT, " & _
                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" + vbTab + "OUTPUT"))

        ' Compared with the entry above, this one drops @component_id and @cf_info and turns
        ' @bug_id from a bigint OUTPUT into a bigint input of the same type, so the value the
        ' first entry returns fits here unchanged. @Firma and @UserID keep the first two positions
        ' and the int type in all three entries of this group. @AnzVorher stays an int OUTPUT just
        ' before @rc. The comma-space after @AnzVorher in the entry above is likewise only
        ' whitespace.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "Bugzilla_GetPos", "Bugzilla_GetPos", _
                                            "@Firma" & vbTab & vbTab & vbTab & "int," + _
                                            "@UserID" & vbTab & vbTab & "int," + _
                                            "@bug_id" & vbTab & vbTab & "bigint," + _
                                            "@AnzVorher" & vbTab & vbTab & "int             OUTPUT," + _
                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" + vbTab + "OUTPUT"))

        ' This entry takes the same @Firma, @UserID and bigint @bug_id inputs as the one before.
        ' It adds @bug_status, limited to 64 characters, and @thetext, limited to 255, the same
        ' limit as @cf_info in the first entry of the group. In T-SQL, a longer string passed to
        ' an nvarchar(n) parameter is cut to n characters without an error, so text beyond those
        ' limits would be shortened. Its outputs are @AnzVorher, @rc and @FehlerTxt, in the same
        ' order as in the two entries before.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "Bugzilla_SetStatus", "Bugzilla_SetStatus", _
                                            "@Firma" & vbTab & vbTab & vbTab & "int," + _
                                            "@UserID" & vbTab & vbTab & "int," + _
                                            "@bug_id" & vbTab & vbTab & "bigint," + _
                                            "@bug_status" & vbTab & "nvarchar(64)," + _
                                            "@thetext" & vbTab & vbTab & "nvarchar(255)," + _
                                            "@AnzVorher" & vbTab & vbTab & "int             OUTPUT," + _
                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" + vbTab + "OUTPUT"))


        ' @MDEVersion is float, which is a double-precision value on the CLR side, not a
        ' decimal. @Warenkorb is an input here, but an output in EvrovanService_WarenKorbWait.
        ' @SessionID and @URL are the outputs, declared just before @rc and @FehlerTxt.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_MakeSession", "EvrovanService_MakeSession", _
                                            "@Evrovan_ServerNr" & vbTab & vbTab & vbTab & vbTab & "int," + _
                                            "@MDEVersion" & vbTab & vbTab & vbTab & vbTab & "float," + _
                                            "@Evrovan_KdNr" & vbTab & vbTab & vbTab & vbTab & vbTab & "int," + _
                                            "@FirmenNr" & vbTab & vbTab & vbTab & vbTab & vbTab & "int," + _
                                            "@SHKConnect_KdNr" & vbTab & vbTab & vbTab & "nvarchar(MAX)," + _
                                            "@SHKConnect_Benutzername" & vbTab & "nvarchar(MAX)," + _
                                            "@SHKConnect_Passwort" & vbTab & vbTab & "nvarchar(MAX)," + _
                                            "@Warenkorb" & vbTab & vbTab & vbTab & vbTab & vbTab & "nvarchar(MAX)," + _
                                            "@SessionID" & vbTab & vbTab & vbTab & vbTab & vbTab & "nvarchar(MAX) OUTPUT," + _
                                            "@URL" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nvarchar(MAX) OUTPUT," + _
                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" + vbTab + "OUTPUT"))

        ' This is the only EvrovanService entry whose @rc is not second to last. The order
        ' here is @rc, @FehlerAnzahl, @FehlerTxt, @Warenkorb, and positional callers must use
        ' that order. @SoapTimeout is a plain int, and nothing in this declaration states its
        ' unit.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_WarenKorbWait", "EvrovanService_WarenKorbWait", _
                                            "@Evrovan_ServerNr" & vbTab + "int," + _
                                            "@SoapTimeout" & vbTab + "int," + _
                                            "@SessionID" & vbTab & vbTab + "nvarchar(MAX)," + _
                                            "@rc" & vbTab & vbTab & vbTab + "int             OUTPUT," + _
                                            "@FehlerAnzahl" & vbTab + "int             OUTPUT," + _
                                            "@FehlerTxt" & vbTab & vbTab + "nvarchar(MAX)   OUTPUT," + _
                                            "@Warenkorb" & vbTab & vbTab + "nvarchar(MAX)   OUTPUT"))

        ' Apart from @rc and @FehlerTxt, this entry declares no output parameter. Its two
        ' inputs are the server number and @Evrovan_KdNr.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_FirmenListe", "EvrovanService_FirmenListe", _
                                            "@Evrovan_ServerNr     int," + _
                                            "@Evrovan_KdNr" & vbTab & vbTab & vbTab & "int," + _
                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" + vbTab + "OUTPUT"))

        ' This entry uses the same @FirmenNr and three SHKConnect credentials as
        ' EvrovanService_MakeSession, plus an int @Typ. All three credentials are
        ' nvarchar(MAX), so none of them is length-limited at this level.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_PasswordTest", "EvrovanService_PasswordTest", _
                                            "@Evrovan_ServerNr" & vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@Evrovan_KdNr" & vbTab + vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@Typ" & vbTab + vbTab + vbTab + vbTab + vbTab + "    int," + _
                                            "@FirmenNr" & vbTab + vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@SHKConnect_KdNr" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@SHKConnect_Benutzername" & vbTab + "nvarchar(MAX)," + _
                                            "@SHKConnect_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' The blanks inside "@DateiTyp  " fall before the type and are only whitespace.
        ' @DateiTyp sits between @FirmenNr and the SHKConnect credentials, and
        ' EvrovanService_Upload keeps the same position for it.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_DateiListe", "EvrovanService_DateiListe", _
                                            "@Evrovan_ServerNr" & vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@Evrovan_KdNr" & vbTab + vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@FirmenNr" & vbTab + vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@DateiTyp  " & vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@SHKConnect_KdNr" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@SHKConnect_Benutzername" & vbTab + "nvarchar(MAX)," + _
                                            "@SHKConnect_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' Unlike the other EvrovanService file entries, this one has no @Evrovan_KdNr or
        ' @FirmenNr. It takes a @Directory, @Dateiname and @URL, plus an int
        ' @Authentifizierung, and its own @Username, @Password and @Cookie as nvarchar(MAX).
        ' All parameters are inputs except @rc and @FehlerTxt.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_Download", "EvrovanService_Download", _
                                            "@Evrovan_ServerNr" + vbTab + vbTab + "int," + _
                                            "@Directory" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Dateiname" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@URL" & vbTab + vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Authentifizierung" & vbTab + "int," + _
                                            "@Username" + vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Password" + vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Cookie" + vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" + vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" + vbTab + "OUTPUT"))

        ' The parameter list matches EvrovanService_DateiListe, with @Dateiname inserted after
        ' @DateiTyp. The position matters to callers that pass arguments by position.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_Upload", "EvrovanService_Upload", _
                                            "@Evrovan_ServerNr" & vbTab + vbTab + "        int," + _
                                            "@Evrovan_KdNr" & vbTab + vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@FirmenNr" & vbTab + vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@DateiTyp  " & vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@Dateiname" & vbTab + vbTab + vbTab + "        nvarchar(MAX)," + _
                                            "@SHKConnect_KdNr" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@SHKConnect_Benutzername" & vbTab + "nvarchar(MAX)," + _
                                            "@SHKConnect_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This is one of the few entries with neither @rc nor @FehlerTxt. It takes only the server
        ' number and an int @Typ, and returns @URL as its single output, so no error text comes
        ' back through its parameters. @Typ is an int here, as in EvrovanService_PasswordTest, but
        ' nothing in either declaration ties their values together.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanService_MakeUrl", "EvrovanService_MakeUrl", _
                                            "@Evrovan_ServerNr" & vbTab + vbTab + "int," + _
                                            "@Typ" & vbTab + vbTab + vbTab + vbTab + "int," + _
                                            "@URL" & vbTab + vbTab + vbTab + vbTab + "nvarchar(MAX) OUTPUT"))

        ' Every EvrovanMareon entry begins with the same six parameters in this order: server
        ' number, @MDEVersion (float), @Evrovan_KdNr, and the three nvarchar(MAX) Mareon
        ' credentials. Changing the head in one entry makes it differ from all the others.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_UnternehmensListe", "EvrovanMareon_UnternehmensListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' The parameter list is the same six-parameter head as
        ' EvrovanMareon_UnternehmensListe, with only @rc and @FehlerTxt as outputs.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_AuftragsListe", "EvrovanMareon_AuftragsListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' The parameter list is the same as EvrovanMareon_AuftragsListe. Only the registered
        ' name differs.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_RechnungsListe", "EvrovanMareon_RechnungsListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' After the six-parameter head come @HauptUnternehmensNr, @PersonenNr and
        ' @SubUnternehmensNr, with fixed lengths of 19, 10 and 19 characters. Every later entry of
        ' this group repeats these three with the same lengths in the same order, giving a
        ' nine-parameter head. @AuftragsNr allows 30 characters. @Warenkorb is the only extra
        ' output and sits directly before @rc, so in a positional call the last three arguments
        ' are @Warenkorb, @rc and @FehlerTxt.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_GetAuftrag", "EvrovanMareon_GetAuftrag", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@AuftragsNr" & vbTab + vbTab + vbTab + "nvarchar(30)," + _
                                            "@Warenkorb" & vbTab + vbTab + vbTab + vbTab + "nvarchar(MAX)   OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This entry matches EvrovanMareon_GetAuftrag, except that @invoiceMareonId
        ' (nvarchar(19)) takes the place of @AuftragsNr.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_GetRechnung", "EvrovanMareon_GetRechnung", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@invoiceMareonId" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@Warenkorb" & vbTab + vbTab + vbTab + vbTab + "nvarchar(MAX)   OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' Here @Warenkorb is an input, not an output as in GetAuftrag and GetRechnung. Before the
        ' usual pair the entry adds two outputs, @Bruttobetrag as a float and @invoiceMareonId as
        ' nvarchar(19). Float is an approximate binary type, so an amount read from @Bruttobetrag
        ' can differ in its last digits from the decimal form; for example, 0.1 has no exact float
        ' value. The returned @invoiceMareonId has the same 19-character length as the input of
        ' that name in GetRechnung, AttachmentListe and SendeAttachment, so it fits there
        ' unchanged.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_SendeRechnung", "EvrovanMareon_SendeRechnung", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@Warenkorb" & vbTab + vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Bruttobetrag" & vbTab + vbTab + vbTab + "float" & vbTab & vbTab & vbTab & "OUTPUT," + _
                                            "@invoiceMareonId" & vbTab + vbTab + "nvarchar(19)" & vbTab & "OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' All parameters are inputs except @rc and @FehlerTxt. @invoiceMareonId has the same
        ' nvarchar(19) length here as in EvrovanMareon_SendeRechnung's output.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_RechnungWeiterleiten", "EvrovanMareon_RechnungWeiterleiten", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@invoiceMareonId" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' The parameter list is the same as EvrovanMareon_RechnungWeiterleiten. Only the
        ' registered name differs.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_LoescheRechnung", "EvrovanMareon_LoescheRechnung", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@invoiceMareonId" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' @AuftragsNr keeps the 30-character limit used in EvrovanMareon_GetAuftrag. The new
        ' status and the cancellation reason are nvarchar(MAX), so neither is truncated by the
        ' declaration.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_SetAuftragStatus", "EvrovanMareon_SetAuftragStatus", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@AuftragsNr" & vbTab + vbTab + vbTab + "nvarchar(30)," + _
                                            "@NeuerAuftragsStatus" & vbTab + "nvarchar(MAX)," + _
                                            "@StornierungsGrund" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This entry is the nine-parameter head alone, with no further input and no output besides
        ' @rc and @FehlerTxt. FestpreisAbschlagsListe repeats it exactly. The two Festpreis
        ' entries after that insert @Festpreisabkommen directly after @SubUnternehmensNr and
        ' otherwise keep this layout.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_FestpreisNamensListe", "EvrovanMareon_FestpreisNamensListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' The parameter list is the same as EvrovanMareon_FestpreisNamensListe. Only the
        ' registered name differs.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_FestpreisAbschlagsListe", "EvrovanMareon_FestpreisAbschlagsListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' @Festpreisabkommen is limited to 14 characters, the shortest fixed length in this group
        ' after @PersonenNr with 10. @Datum is the only datetime parameter in the whole list, and
        ' it is an output declared before @rc. In T-SQL, an OUTPUT parameter returns its value
        ' only when the caller also marks the argument as OUTPUT, so @Datum has to be bound that
        ' way or its value is not returned.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_FestpreisListeAenderungsDatum", "EvrovanMareon_FestpreisListeAenderungsDatum", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@Festpreisabkommen" & vbTab + vbTab + "nvarchar(14)," + _
                                            "@Datum" & vbTab + vbTab + vbTab + vbTab + vbTab + "datetime OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This entry matches EvrovanMareon_FestpreisListeAenderungsDatum without the @Datum
        ' output.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_FestpreisListe", "EvrovanMareon_FestpreisListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@Festpreisabkommen" & vbTab + vbTab + "nvarchar(14)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' After the nine-parameter head, this entry takes both @invoiceMareonId (19 characters)
        ' and @AuftragsNr (30 characters), in that order; no other entry of this group takes both.
        ' Their lengths match the parameters of the same names in GetRechnung and GetAuftrag. Only
        ' @rc and @FehlerTxt are outputs.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_AttachmentListe", "EvrovanMareon_AttachmentListe", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@invoiceMareonId   nvarchar(19)," + _
                                            "@AuftragsNr" & vbTab + vbTab + "nvarchar(30)," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' @AttachmentID is an int input and @Directory a text input, while @Dateiname is the
        ' output, so the caller passes a directory and reads a file name back.
        ' EvrovanStundenbericht_GetPDFFile, NotebookAbgleich_GetStammdaten and
        ' NotebookAbgleich_GetAttachment split @Directory in and @Dateiname out in the same way.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_GetAttachment", "EvrovanMareon_GetAttachment", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@AttachmentID" & vbTab + "int," + _
                                            "@Directory" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Dateiname" & vbTab + vbTab + "nvarchar(MAX) OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' @Name is limited to 80 characters. @AttachmentID is an int output here, but an input
        ' in EvrovanMareon_GetAttachment and EvrovanMareon_LoescheAttachment.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_SendeAttachment", "EvrovanMareon_SendeAttachment", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@invoiceMareonId" & vbTab + "nvarchar(19)," + _
                                            "@Name" & vbTab + vbTab + vbTab + vbTab + "nvarchar(80)," + _
                                            "@Dateiname" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@AttachmentID" & vbTab + vbTab + "int OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This entry has the same head as GetAttachment, with @AttachmentID as its only further
        ' input. That parameter is declared as an int, as in GetAttachment and as
        ' SendeAttachment's output, so an ID returned by SendeAttachment can be passed here as it
        ' is. There is no file or directory parameter, and only @rc and @FehlerTxt are returned.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanMareon_LoescheAttachment", "EvrovanMareon_LoescheAttachment", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Mareon_Name" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Passwort" & vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@Mareon_Cert" & vbTab + vbTab + vbTab + "nvarchar(MAX)," + _
                                            "@HauptUnternehmensNr" & vbTab + "nvarchar(19)," + _
                                            "@PersonenNr" & vbTab + vbTab + vbTab + "nvarchar(10)," + _
                                            "@SubUnternehmensNr" & vbTab + vbTab + "nvarchar(19)," + _
                                            "@AttachmentID  int," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' The four entries of this group share only the first three parameters of the
        ' EvrovanMareon head: the server number, the float @MDEVersion and @Evrovan_KdNr. None of
        ' them takes credentials. This one adds an int @Status as its single further input, and
        ' only @rc and @FehlerTxt come back.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanStundenbericht_Liste", "EvrovanStundenbericht_Liste", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@Status    int," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' @eMailID is nvarchar(36), the same length as the GUID parameters of the NotebookAbgleich
        ' group. Every entry of this group except the first takes it in fourth position.
        ' @Directory goes in and @Dateiname comes back out, the same split as in
        ' EvrovanMareon_GetAttachment.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanStundenbericht_GetPDFFile", "EvrovanStundenbericht_GetPDFFile", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@eMailID" & vbTab + "nvarchar(36)," + _
                                            "@Directory" & vbTab + "nvarchar(MAX)," + _
                                            "@Dateiname" & vbTab + "nvarchar(MAX) OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This entry takes the same @eMailID input as GetPDFFile, but the result comes back as
        ' text through @Warenkorb nvarchar(MAX) OUTPUT instead of as a file name. @Warenkorb sits
        ' directly before @rc, as in EvrovanMareon_GetAuftrag.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanStundenbericht_GetXML", "EvrovanStundenbericht_GetXML", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@eMailID" & vbTab + "nvarchar(36)," + _
                                            "@Warenkorb nvarchar(MAX) OUTPUT," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        ' This entry passes an int @NeuerStatus together with @eMailID and returns nothing but @rc
        ' and @FehlerTxt. EvrovanMareon_SetAuftragStatus takes its new status as nvarchar(MAX)
        ' instead, so status values cannot be handed from one of these entries to the other
        ' without conversion.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly( _
                                            "EvrovanStundenbericht_Set_eMailStatus", "EvrovanStundenbericht_Set_eMailStatus", _
                                            "@Evrovan_ServerNr int," + _
                                            "@MDEVersion    float," + _
                                            "@Evrovan_KdNr     int," + _
                                            "@eMailID       nvarchar(36)," + _
                                            "@NeuerStatus" & vbTab + "int," + _
                                            "@rc        int" & vbTab + vbTab + vbTab + "    OUTPUT," + _
                                            "@FehlerTxt nvarchar(MAX)" & vbTab + "OUTPUT"))

        'NotebookAbgleich
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_AuftragsListe", "NotebookAbgleich_AuftragsListe", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@FuerMitarbeiterNr int," & _
                                                            "@Status            int," & _
                                                            "@Typ               int," & _
                                                            "@WaitChange        bit," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Every NotebookAbgleich entry begins with the same six parameters: server number,
        ' @MDEVersion, @Evrovan_KdNr, @MitarbeiterNr, and the two nvarchar(MAX) credentials.
        ' @AuftragsGUID fits a hyphenated GUID in its 36 characters.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_HistoryListe", "NotebookAbgleich_HistoryListe", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AuftragsGUID  nvarchar(36)," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' The 36-character key here is named @xmlGUID, not @AuftragsGUID, although its type and
        ' length are the same as those of @AuftragsGUID elsewhere in this group. @Warenkorb
        ' nvarchar(MAX) is the only extra output and comes right before @rc. As in every entry of
        ' this group, @rc and @FehlerTxt share one string piece, separated by a comma inside the
        ' literal.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_GetAuftrag", "NotebookAbgleich_GetAuftrag", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@xmlGUID       nvarchar(36)," & _
                                                            "@Warenkorb" & vbTab & vbTab & "nvarchar(MAX)   OUTPUT," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Here @AuftragsGUID is an OUTPUT, but it is declared in the middle of the list, ahead of
        ' the inputs @FuerMitarbeiterNr, @Status, @Typ and @Warenkorb. Positional callers must
        ' therefore place it seventh, not at the end. Those three int inputs have the same order
        ' and types as in NotebookAbgleich_AuftragsListe, which also takes a bit @WaitChange that
        ' this entry lacks. The returned 36-character GUID fits the @AuftragsGUID inputs of
        ' HistoryListe, AttachmentListe and SendeAttachment.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_SendeAuftrag", "NotebookAbgleich_SendeAuftrag", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AuftragsGUID      nvarchar(36)    OUTPUT," & _
                                                            "@FuerMitarbeiterNr int," & _
                                                            "@Status            int," & _
                                                            "@Typ               int," & _
                                                            "@Warenkorb         nvarchar(MAX)," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' After the six-parameter head, @StammdatenTyp and @Directory go in, and two values come
        ' out before @rc: @Dateiname and an int @PackTyp. SendeStammdaten takes both @PackTyp and
        ' @Dateiname as inputs, so the values read here have the types that entry expects.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_GetStammdaten", "NotebookAbgleich_GetStammdaten", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@StammdatenTyp     int," & _
                                                            "@Directory         nvarchar(MAX)," & _
                                                            "@Dateiname         nvarchar(MAX) OUTPUT," & _
                                                            "@PackTyp           int OUTPUT," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' In this entry @StammdatenTyp and @PackTyp are both inputs, followed by @Bezeichnung and
        ' @Dateiname, both nvarchar(MAX) inputs, and nothing is returned besides @rc and
        ' @FehlerTxt. In GetStammdaten, @Directory sits between @StammdatenTyp and @Dateiname and
        ' @PackTyp comes after @Dateiname. An argument list built for one entry therefore has to
        ' be reordered before it can be used for the other.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_SendeStammdaten", "NotebookAbgleich_SendeStammdaten", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@StammdatenTyp     int," & _
                                                            "@PackTyp           int," & _
                                                            "@Bezeichnung       nvarchar(MAX)," & _
                                                            "@Dateiname         nvarchar(MAX)," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Only @StammdatenTyp follows the six-parameter head; no directory or file name is
        ' involved. Its int type matches @StammdatenTyp in GetStammdaten and SendeStammdaten, so
        ' the same value can be passed to all three entries.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_StammdatenListe", "NotebookAbgleich_StammdatenListe", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@StammdatenTyp     int," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' This entry takes @AuftragsGUID (36 characters) and an int @AttachmentTyp after the head.
        ' @AttachmentTyp is an input here and in SendeAttachment, but an output of GetAttachment,
        ' and it is an int in all three.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_AttachmentListe", "NotebookAbgleich_AttachmentListe", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AuftragsGUID      nvarchar(36)," & _
                                                            "@AttachmentTyp     int," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Only an int @AttachmentStatus follows the head; unlike AttachmentListe, this entry takes
        ' no @AuftragsGUID. The extra spaces before "int" are alignment only, written the same way
        ' as in SetAttachmentStatus.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_GetAttachmentsByStatus", "NotebookAbgleich_GetAttachmentsByStatus", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AttachmentStatus     int," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' This entry pairs a 36-character @AttachmentGUID with the same int @AttachmentStatus as
        ' the entry above. The GUID has the length of the @AttachmentGUID that SendeAttachment
        ' returns, so that value can be passed here directly.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_SetAttachmentStatus", "NotebookAbgleich_SetAttachmentStatus", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AttachmentGUID    nvarchar(36)," & _
                                                            "@AttachmentStatus     int," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Keyed by @AttachmentGUID. @Directory goes in, and two outputs come back before @rc:
        ' @Dateiname and an int @AttachmentTyp. The in/out layout follows GetStammdaten, with
        ' @AttachmentTyp in the position that @PackTyp has there.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_GetAttachment", "NotebookAbgleich_GetAttachment", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AttachmentGUID    nvarchar(36)," & _
                                                            "@Directory         nvarchar(MAX)," & _
                                                            "@Dateiname         nvarchar(MAX) OUTPUT," & _
                                                            "@AttachmentTyp     int OUTPUT," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Five inputs follow the head: @AuftragsGUID, @AttachmentTyp, a bit @SendMail,
        ' @Bezeichnung and @Dateiname. The new @AttachmentGUID is an output declared last before
        ' @rc, unlike SendeAuftrag, whose GUID output sits in the middle of its list. In T-SQL a
        ' bit holds 0 or 1, and any nonzero value passed to it becomes 1; for example, 5 arrives
        ' as 1.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_SendeAttachment", "NotebookAbgleich_SendeAttachment", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AuftragsGUID      nvarchar(36)," & _
                                                            "@AttachmentTyp     int," & _
                                                            "@SendMail          bit," & _
                                                            "@Bezeichnung       nvarchar(MAX)," & _
                                                            "@Dateiname         nvarchar(MAX)," & _
                                                            "@AttachmentGUID    nvarchar(36) OUTPUT," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        ' Only @AttachmentGUID follows the head, with the same 36-character length as the output
        ' of SendeAttachment and the input of GetAttachment and SetAttachmentStatus. Only @rc and
        ' @FehlerTxt come back.
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("NotebookAbgleich_LoescheAttachment", "NotebookAbgleich_LoescheAttachment", "@Evrovan_ServerNr int," & _
                                                            "@MDEVersion    float," & _
                                                            "@Evrovan_KdNr     int," & _
                                                            "@MitarbeiterNr" & vbTab & "    int," & _
                                                            "@Benutzer" & vbTab & vbTab & vbTab & "nvarchar(MAX)," & _
                                                            "@Passwort" & vbTab & vbTab & "    nvarchar(MAX)," & _
                                                            "@AttachmentGUID    nvarchar(36)," & _
                                                            "@rc        int" & vbTab & vbTab & vbTab & "    OUTPUT,@FehlerTxt nvarchar(MAX)" & vbTab & "OUTPUT"))

        'TomTom
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("EvrovanTomTom_LoadOrderMessages", "EvrovanTomTom_LoadOrderMessages", "@nAccount      nvarchar(50), " + _
                                                                                             "@nUsername     nvarchar(50), " + _
                                                                                             "@nPassword     nvarchar(50)"))

        'UGL
        RetvalStoredProcLib.AddElement(New evrovanRegisterSubAssembly("EvrovanService_UGL_Download", "EvrovanService_UGL_Download", "@Evrovan_ServerNr" & vbTab + "    int," + _
                                                                                   "@SoapTimeout" & vbTab + "    int," + _
                                                                                   "@Evrovan_KdNr" & vbTab + vbTab + "    int," + _
                                                                                   "@Size              int," + _
                                                                                   "@FirmenNr          int," + _
                                                                                   "@Version           float," + _
                                                                                   "@URL               nvarchar(MAX)," + _
                                                                                   "@Dateiname         nvarchar(15)," + _
                                                                                   "@Username          nvarchar(20)," + _
                                                                                   "@Passwort          nvarchar(20)," + _
                                                                                   "@SHKConnect_KdNr   nvarchar(20)," + _
                                                                                   "@rc" & vbTab + vbTab + vbTab + "    int             OUTPUT," + _
                                                                                   "@FehlerAnzahl" & vbTab + "    int             OUTPUT," + _
                                                                                   "@FehlerTxt" & vbTab + vbTab + "    nvarchar(MAX)   OUTPUT," + _
                                                                                   "@Warenkorb" & vbTab + vbTab + "    nvarchar(MAX)   OUTPUT"))
        ' The two entries just above stand apart from the rest. The first takes three nvarchar(50)
        ' inputs and declares no output at all, not even @rc. The second ends with @rc,
        ' @FehlerAnzahl, @FehlerTxt and @Warenkorb, in the same order as
        ' EvrovanService_WarenKorbWait. It limits @Dateiname to 15 characters and @Username,
        ' @Passwort and @SHKConnect_KdNr to 20, where the EvrovanService entries declare
        ' SHKConnect values as nvarchar(MAX). Its @Version is a float, like @MDEVersion elsewhere.
        Return RetvalStoredProcLib
    End Function
#End Region

End Class
