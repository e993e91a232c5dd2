' Decides whether the loaded order may be edited in a given document status and sub-document key,
' and exposes that decision as bindable properties. CheckBearbeitenErlaubt is the core. It weighs
' the manual lock, the GoBD lock, a printed final invoice, offer locks, partial invoices, credit
' notes and delivery notes against the order's current status. It caches each answer in
' objCheckBearbeitenErlaubtCol under keys built as a letter, the status number, ";" and the key.
' BearbeitungGesperrt, BearbeitungErlaubt, BearbeitungGesperrtStatusAuftrag and
' BearbeitungInStatusErlaubt read through that check, while their setters write printed or locked
' flags back into the data rows, call RefreshCheckBearbeitenErlaubt and raise change
' notifications. The manual lock and the checked-out state share the SystemFlags field of
' AuftragDaten, and the remaining members handle the project name, the last-change date, a stored
' option and the clerk per status.
Option Compare Text

#Region "Option"

Option Explicit On

#End Region

#Region "Imports"

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Adressen.Allgemein
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag
Imports Quatero.Debitoren.Allgemein

#End Region

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

#Region "Members"

    ''' <summary>
    ''' Gates the LetzteAenderung setter: only while this is True, and editing is allowed, is a new
    ''' date written into AuftragDaten.Datum.
    ''' </summary>
    Public Property UpdateLetztAenderungDatum As Boolean
#End Region

#Region "Properties"

    ''' <summary>
    ''' Returns True when the document named by CheckAuftragStatus and CheckSonstKey may be edited,
    ''' and fills TextWasWurdeGedruckt with the reason for a block or with print information.
    ''' NurFremdCheck skips the checks against offers, partial invoices, credit notes and delivery
    ''' notes; AktStatusIgnorieren skips the comparison with the order's current status. Only calls
    ''' with both flags False read or write the K/T cache; other calls always recompute and return
    ''' the member blnCheckBearbeitenErlaubt.
    ''' </summary>
    Public Function CheckBearbeitenErlaubt(ByVal CheckAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, CheckSonstKey As String, Optional ByRef TextWasWurdeGedruckt As String = "", Optional ByVal NurFremdCheck As Boolean = False, Optional ByVal AktStatusIgnorieren As Boolean = False) As Boolean
        Dim blnGedruckt As Boolean = False
        Dim blnGesperrt As Boolean = False
        ' The text is reset on every call, so the caller's ByRef variable never carries a reason
        ' from an earlier call.
        TextWasWurdeGedruckt = ""

        ' The manual lock wins over everything and is never cached; AuftragGesperrt also reports
        ' True when AuftragDaten is missing, so an unloaded order is never editable.
        If AuftragGesperrt Then
            TextWasWurdeGedruckt = "Manuelle - Sperrung"
            Return False
        ElseIf GoDBGesperrt AndAlso
                CheckAuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein AndAlso
                CheckAuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
            ' The GoBD lock blocks every status except delivery notes and credit notes, which fall
            ' through to the checks below.
            TextWasWurdeGedruckt = "GoBD - Sperrung"
            Return False
        ElseIf objCheckBearbeitenErlaubtCol.Contains("A" &
                                                 CInt(CheckAuftragStatus) &
                                                 ";" &
                                                 CheckSonstKey) Then
            ' An "A" entry marks a check that is still running for this status and key, so a
            ' nested call for the same pair returns True at once instead of recursing. Example: a
            ' status with integer value 3 and key "N1" uses "A3;N1", with "K3;N1" and "T3;N1" for
            ' the cached result and text.
            Return True
        ElseIf objCheckBearbeitenErlaubtCol.Contains("K" &
                                                     CInt(CheckAuftragStatus) &
                                                     ";" &
                                                     CheckSonstKey) AndAlso NurFremdCheck = False AndAlso AktStatusIgnorieren = False Then
            ' Cached answer: only the text is restored here; the Boolean itself is read from the
            ' "K" entry by the final Return.
            TextWasWurdeGedruckt = CStr(objCheckBearbeitenErlaubtCol.Item("T" &
                                                               CInt(CheckAuftragStatus) &
                                                               ";" &
                                                               CheckSonstKey))
        Else

            ' Marks the pair as in progress before any lookups; it is removed again once the
            ' result is stored, so after a completed run no "A" key remains.
            objCheckBearbeitenErlaubtCol.Add(True, "A" & CInt(CheckAuftragStatus) & ";" & CheckSonstKey)

            ' Entry and exit traces bracket the computation with ">>" markers in the debug output.
            Debug.Print(">>CheckBearbeitenErlaubt " & CInt(CheckAuftragStatus) & " , " & CheckSonstKey)

            'Wenn die Rechnung gedruckt wurde dann aktuellen Status überprüfen
            'und Bearbeitung blocken
            If AuftragDaten.RechnungGedruckt AndAlso
                RechnungNr <> "" Then
                ' A printed final invoice that has a number sets blnGedruckt, which blocks most
                ' statuses below.
                blnGedruckt = True

                ' A print date of 1/1/1900 is treated as no date: the text then says "gesperrt"
                ' instead of naming the date.
                If GetDruckdatum(CInt(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung), "", False) = #1/1/1900# Then
                    TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung) & " gesperrt "
                Else
                    TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung) &
                        " am " &
                        GetDruckdatum(CInt(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung), "", False) &
                        " gedruckt"
                End If
            End If

            ' Default result for all statuses; the branches below overwrite it. Because
            ' blnCheckBearbeitenErlaubt is a member, the value also serves the uncached return at
            ' the end.
            blnCheckBearbeitenErlaubt = Not blnGedruckt

            If NurFremdCheck = False Then
                If CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse
                            CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Then
                    ' With several offers, the offer whose NACHTRKZ equals CheckSonstKey decides;
                    ' if none matches, the default from the invoice check stays.
                    If MehrereAngeboteMöglich Then
                        For Each ObjAngebot As clsAngebotModel In ListeAngebote
                            If ObjAngebot.NACHTRKZ = CheckSonstKey Then
                                blnGesperrt = ObjAngebot.Row.gesperrt

                                ' With AngebotSperrenNachDruck, a print date after 1/1/1900 only
                                ' adds a "gedruckt" note; the Boolean below depends on the row's
                                ' gesperrt flag and the invoice check.
                                If GlobaleVorgaben.AngebotSperrenNachDruck Then
                                    Dim DruckDatum As DateTime

                                    DruckDatum = GetDruckdatum(CheckAuftragStatus, CheckSonstKey, False)

                                    If DruckDatum > #1/1/1900# Then

                                        ' Texts are joined with ", " so a final-invoice note set
                                        ' earlier stays in front.
                                        If TextWasWurdeGedruckt <> "" Then
                                            TextWasWurdeGedruckt = TextWasWurdeGedruckt & ", " & evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) &
                                                                " " &
                                                                ObjAngebot.NACHTRKZ &
                                                                " am " &
                                                                Format(DruckDatum, "dd.MM.yyyy") &
                                                                " gedruckt"
                                        Else
                                            TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) &
                                                                " " &
                                                                ObjAngebot.NACHTRKZ &
                                                                " am " &
                                                                Format(DruckDatum, "dd.MM.yyyy") &
                                                                " gedruckt"
                                        End If
                                    Else
                                        ' Without a print date, a locked offer is reported as
                                        ' "gesperrt".
                                        If blnGesperrt Then
                                            If TextWasWurdeGedruckt <> "" Then
                                                TextWasWurdeGedruckt = TextWasWurdeGedruckt & ", " & evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) &
                                                                " " &
                                                                ObjAngebot.NACHTRKZ &
                                                                " gesperrt"
                                            Else
                                                TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) &
                                                                " " &
                                                                ObjAngebot.NACHTRKZ &
                                                                " gesperrt"
                                            End If
                                        End If
                                    End If
                                End If

                                ' Example: gesperrt False and no printed final invoice gives True,
                                ' even when the offer itself has a print date.
                                blnCheckBearbeitenErlaubt = Not blnGesperrt AndAlso
                                                            Not blnGedruckt
                                Exit For
                            End If
                        Next
                    Else
                        If NurFremdCheck = False Then
                            ' Single-offer orders use the order-wide AngebotGesperrt flag; the
                            ' enclosing If already ensures NurFremdCheck is False here.
                            blnGesperrt = AuftragDaten.AngebotGesperrt
                        End If

                        blnCheckBearbeitenErlaubt = Not blnGesperrt AndAlso
                         Not blnGedruckt

                        If blnGesperrt Then
                            ' This replaces, rather than extends, any final-invoice text set
                            ' above.
                            TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) & " gedruckt"
                        Else
                            blnCheckBearbeitenErlaubt = Not blnGedruckt
                        End If

                    End If
                ElseIf CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                    ' Partial invoices start from the final-invoice result; an empty CheckSonstKey
                    ' leaves it at that.
                    blnCheckBearbeitenErlaubt = Not blnGedruckt
                    If CheckSonstKey <> "" AndAlso NurFremdCheck = False Then
                        For Each objABRechnung As clsABRechnungModel In ListeABRechnungen
                            If objABRechnung.RechnungNr = CheckSonstKey Then
                                ' The matching partial invoice is blocked by its own GoBD lock, by
                                ' its printed flag or by a printed final invoice. Example:
                                ' GoBDGesperrt False, RechnungGedruckt True and blnGedruckt False
                                ' give False.
                                blnCheckBearbeitenErlaubt = Not objABRechnung.GoBDGesperrt AndAlso
                                Not objABRechnung.Row.RechnungGedruckt AndAlso
                                Not blnGedruckt
                                If objABRechnung.GoBDGesperrt Then
                                    If TextWasWurdeGedruckt <> "" Then
                                        TextWasWurdeGedruckt = TextWasWurdeGedruckt & ", Rechnung ist GoBD gesperrt"
                                    Else
                                        TextWasWurdeGedruckt = "Rechnung ist GoBD gesperrt"
                                    End If
                                End If
                                If objABRechnung.Row.RechnungGedruckt Then
                                    Dim DruckDatum As DateTime
                                    ' For a printed partial invoice, the message names the print
                                    ' date, or says "gesperrt" when the date is 1/1/1900.
                                    DruckDatum = GetDruckdatum(CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung), CheckSonstKey, False)
                                    If TextWasWurdeGedruckt <> "" Then
                                        If DruckDatum = #1/1/1900# Then
                                            TextWasWurdeGedruckt = TextWasWurdeGedruckt & ", " & evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung) &
                                                                                                   " " &
                                                                                                   objABRechnung.RechnungNr &
                                                                                                   " gesperrt"
                                        Else
                                            TextWasWurdeGedruckt = TextWasWurdeGedruckt & ", " & evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung) &
                                                                                                   " " &
                                                                                                   objABRechnung.RechnungNr &
                                                                                                   " am " &
                                                                                                   Format(DruckDatum, "dd.MM.yyyy") &
                                                                                                   " gedruckt"
                                        End If
                                    Else
                                        If DruckDatum = #1/1/1900# Then
                                            TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung) &
                                                                    " " &
                                                                    objABRechnung.RechnungNr &
                                                                    " gesperrt"
                                        Else
                                            TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung) &
                                                                    " " &
                                                                    objABRechnung.RechnungNr &
                                                                    " am " &
                                                                    Format(DruckDatum, "dd.MM.yyyy") &
                                                                    " gedruckt"
                                        End If
                                    End If
                                End If
                                Exit For
                            End If
                        Next

                    End If
                End If
            End If

            ' Credit notes are decided apart from the final invoice: the result is reset to True
            ' and only the matching credit note's printed flag can block it. An unmatched key or
            ' NurFremdCheck leaves True.
            If CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
                blnCheckBearbeitenErlaubt = True
                If NurFremdCheck = False Then
                    For Each objGutschrift As clsGutschriftModel In ListeGutschriften
                        If objGutschrift.Row.GutschriftNr = CheckSonstKey Then
                            blnCheckBearbeitenErlaubt = Not objGutschrift.Row.GutschriftGedruckt
                            If objGutschrift.Row.GutschriftGedruckt Then
                                Dim DruckDatum As DateTime
                                DruckDatum = GetDruckdatum(CInt(evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift), CheckSonstKey, False)

                                ' The text is overwritten, not appended, so earlier notes are
                                ' dropped for credit notes.
                                If DruckDatum = #1/1/1900# Then
                                    TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift) &
                                                " " &
                                                objGutschrift.GutschriftNr &
                                                " gesperrt"
                                Else
                                    TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift) &
                                                " " &
                                                objGutschrift.GutschriftNr &
                                                " am " &
                                                Format(DruckDatum, "dd.MM.yyyy") &
                                                " gedruckt"
                                End If
                            End If
                            Exit For
                        End If
                    Next
                End If
            ElseIf CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung OrElse
                    CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf OrElse
                    CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
                ' These statuses follow only the final-invoice print state.
                blnCheckBearbeitenErlaubt = Not blnGedruckt
            ElseIf CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein Then
                ' Delivery notes are always editable here; a print date only adds an information
                ' text.
                blnCheckBearbeitenErlaubt = True
                If NurFremdCheck = False Then

                    For Each objLieferschein As clsLieferscheinModel In ListeLieferscheine
                        If objLieferschein.LieferscheinNr = CheckSonstKey Then
                            ' The note needs both a Druckdatum on the model and a GetDruckdatum
                            ' result after 1/1/1900.
                            If objLieferschein.Druckdatum IsNot Nothing Then
                                Dim DruckDatum As DateTime
                                DruckDatum = GetDruckdatum(CInt(evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein), CheckSonstKey, False)
                                If DruckDatum > #1/1/1900# Then 'Wurde der Lieferschein gedruckt?
                                    TextWasWurdeGedruckt = evrovanProjektauftrag.GetAuftragStatusText(evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein) &
                                                " " &
                                                objLieferschein.LieferscheinNr &
                                                " am " &
                                                Format(DruckDatum, "dd.MM.yyyy") &
                                                " gedruckt"
                                End If
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            ' GetStatusFürUnterpos maps the order's current status and the checked one to their
            ' group numbers, and different groups block. In the same group, any group other than
            ' Stunden and Angebot also blocks when the current SonstKey differs from
            ' CheckSonstKey. Example: current group Stunden and checked group Angebot is blocked,
            ' while two Angebot keys go on to the next test.
            If AktStatusIgnorieren = False Then
                If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) <> evrovanProjektauftrag.GetStatusFürUnterpos(CheckAuftragStatus) OrElse
                    (evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) <> CInt(evrovanProjektauftrag.TypAuftragStatus.StatusStunden) AndAlso
                     evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) <> CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) AndAlso
                       SonstKey <> CheckSonstKey) Then

                    If TextWasWurdeGedruckt <> "" Then
                        ' The status reason is put in front of earlier reasons, joined with " und
                        ' ".
                        TextWasWurdeGedruckt = "gesperrt, aktueller Auftragstatus ist abweichend" & " und " & TextWasWurdeGedruckt
                    Else
                        TextWasWurdeGedruckt = "gesperrt, aktueller Auftragstatus ist abweichend"
                    End If
                    blnCheckBearbeitenErlaubt = False
                ElseIf evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) AndAlso
                        Not AktAngebot Is Nothing AndAlso
                        AktAngebot.NACHTRKZ <> CheckSonstKey Then
                    ' In the Angebot group, the offer currently selected in AktAngebot must be the
                    ' one being checked; with no current offer this test is skipped.
                    If TextWasWurdeGedruckt <> "" Then
                        TextWasWurdeGedruckt = "gesperrt, anderes Angebot wird bearbeitet" & " und " & TextWasWurdeGedruckt
                    Else
                        TextWasWurdeGedruckt = "gesperrt, anderes Angebot wird bearbeitet"
                    End If
                    blnCheckBearbeitenErlaubt = False
                End If
            End If

            If NurFremdCheck = False AndAlso AktStatusIgnorieren = False Then
                ' Only full checks are cached, because the flags change what is checked.
                ' Collection.Add throws on an existing key, which cannot happen here: with both
                ' flags False an existing "K" key is taken by the cached branch above.
                objCheckBearbeitenErlaubtCol.Add(blnCheckBearbeitenErlaubt, "K" & CInt(CheckAuftragStatus) & ";" & CheckSonstKey)
                objCheckBearbeitenErlaubtCol.Add(TextWasWurdeGedruckt, "T" & CInt(CheckAuftragStatus) & ";" & CheckSonstKey)
            End If
            ' Clears the in-progress marker, so later calls for this pair use the cache or
            ' recompute.
            objCheckBearbeitenErlaubtCol.Remove("A" & CInt(CheckAuftragStatus) & ";" & CheckSonstKey)

            Debug.Print("CheckBearbeitenErlaubt " & CInt(CheckAuftragStatus) & " , " & CheckSonstKey & ">>")
        End If

        ' Partial checks return the freshly computed member value. Full checks read the cache,
        ' which holds either the value stored just now or the one found earlier.
        If NurFremdCheck OrElse AktStatusIgnorieren Then
            Return blnCheckBearbeitenErlaubt
        Else
            Return CBool(objCheckBearbeitenErlaubtCol.Item("K" &
                                                           CInt(CheckAuftragStatus) &
                                                           ";" &
                                                           CheckSonstKey))
        End If

    End Function

    Public ReadOnly Property BearbeitungErlaubt As Boolean
        Get
            ' Inverse of BearbeitungGesperrt, so it goes through the same check for the current
            ' status and SonstKey.
            Return Not BearbeitungGesperrt
        End Get
    End Property

    Public Property AuftragGesperrt As Boolean
        Get
            ' Reads a flag from AuftragDaten.SystemFlags through UtilInt.GetBit. A missing row or
            ' any exception reports the order as locked. Assigning the property name inside Get
            ' sets the return value; it does not call the setter.
            Try
                If Not (AuftragDaten Is Nothing) Then
                    AuftragGesperrt = UtilInt.GetBit(CByte(2), AuftragDaten.SystemFlags, CByte(1))
                Else
                    AuftragGesperrt = True
                End If

            Catch ex As Exception
                AuftragGesperrt = True
            End Try
        End Get
        Set(value As Boolean)
            If Not (AuftragDaten Is Nothing) Then
                ' Without AuftragDaten the assignment is dropped without notice.
                AuftragDaten.SystemFlags = UtilInt.SetBit(CByte(2), value, AuftragDaten.SystemFlags, CByte(1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' True wenn mindestens eine Reschnungsausgangsrechnung zu einem Auftrag GoBD gesperrt ist
    ''' </summary>

    Public ReadOnly Property GoDBGesperrt As Boolean Implements IProjektRegieVorgang.GoDBGesperrt
        Get
            ' intGoBDGesperrt caches the lookup: -2 means not yet known and 1 means locked. Only a
            ' positive answer from DebitorBase.IsGoBDGesperrt is stored, so while the invoice is
            ' unlocked each read queries again, and an order without RechnungNr returns False. A
            ' lookup exception is swallowed and the cached value decides.
            Try
                If RechnungNr <> "" Then
                    If intGoBDGesperrt = -2 Then
                        If DebitorBase.IsGoBDGesperrt(RechnungNr, "") Then
                            intGoBDGesperrt = 1
                            Return True
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
            Return intGoBDGesperrt = 1
        End Get
    End Property


    ''' <summary>
    ''' 1 wenn Auftrag Ausgecheckt
    ''' </summary>
    Public Property Ausgecheckt() As Boolean
        Get
            ' Reads the same SystemFlags field as AuftragGesperrt at a different position, and
            ' expects AuftragDaten to be loaded.
            Return UtilInt.GetBit(CByte(1), AuftragDaten.SystemFlags, CByte(1))
        End Get
        Set(ByVal value As Boolean)
            ' Checking out is ignored while the order is manually locked, and then no change
            ' notification is raised.
            If AuftragGesperrt = False Then
                AuftragDaten.SystemFlags = UtilInt.SetBit(CByte(1), value, AuftragDaten.SystemFlags, CByte(1))
                PropertyChanged("Ausgecheckt")
            End If
        End Set
    End Property

    Public ReadOnly Property BearbeitungGesperrtStatusAuftrag As Boolean
        Get
            ' Only the Stunden group reports the real lock state; every other current status
            ' reports locked.
            If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = CInt(evrovanProjektauftrag.TypAuftragStatus.StatusStunden) Then
                Return BearbeitungGesperrt
            Else
                Return True
            End If
        End Get
    End Property

    Public Overridable Property BearbeitungGesperrt As Boolean
        Get
            ' Checks the order's current status and SonstKey, so once computed the answer comes
            ' from the K cache.
            Return Not CheckBearbeitenErlaubt(AuftragStatus, SonstKey)
        End Get
        Set(value As Boolean)

            ' Setting True marks the current document as printed or locked. A manually locked
            ' order changes no data and raises only the BearbeitungGesperrtStatusAuftrag
            ' notification below.
            If Not (AuftragGesperrt) Then

                ' Partial invoices and credit notes change only the current model and are not
                ' saved here. Offers and the Stunden group are saved at once through SaveChanges.
                If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                    If Not AktABRechnung Is Nothing Then
                        AktABRechnung.RechnungGedruckt = value
                    End If
                ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
                    If Not AktGutschrift Is Nothing Then
                        AktGutschrift.GutschriftGedruckt = value
                    End If
                ElseIf evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot) Then
                    If MehrereAngeboteMöglich Then
                        For Each ObjAngebot As clsAngebotModel In ListeAngebote
                            ' With several offers, every offer of the order gets the same lock
                            ' value, not only the current one.
                            ObjAngebot.BearbeitungGesperrt = value
                        Next
                    Else
                        AuftragDaten.AngebotGesperrt = value
                    End If
                    SaveChanges()
                ElseIf evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = CInt(evrovanProjektauftrag.TypAuftragStatus.StatusStunden) Then
                    AuftragDaten.RechnungGedruckt = value
                    SaveChanges()
                End If
                ' The flags are written first, then RefreshCheckBearbeitenErlaubt runs, then
                ' SonstKeyChanged with equal old and new key, then the property notifications and
                ' AllowAddDeleteChanged.
                RefreshCheckBearbeitenErlaubt()

                RaiseEvent_SonstKeyChanged(AuftragStatus, SonstKey, SonstKey)
                PropertyChanged("BearbeitungGesperrt", False)
                PropertyChanged("BearbeitungErlaubt", False)
                RaiseEvent AllowAddDeleteChanged()
            End If
            ' Raised even when the manual lock prevented any change.
            PropertyChanged("BearbeitungGesperrtStatusAuftrag", False)
        End Set
    End Property

    ''' <summary>
    ''' Checks or sets editability for any status and key, not only the current one. The value means
    ''' "allowed", so the setter stores its negation as the printed or locked flag.
    ''' </summary>
    Public Property BearbeitungInStatusErlaubt(ByVal CheckAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, CheckSonstKey As String) As Boolean
        Get
            Return CheckBearbeitenErlaubt(CheckAuftragStatus, CheckSonstKey)
        End Get
        Set(value As Boolean)
            If CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                For Each objABRechnung As clsABRechnungModel In ListeABRechnungen
                    If objABRechnung.RechnungNr = CheckSonstKey Then
                        ' Example: setting False for partial invoice "R1" sets that invoice's
                        ' RechnungGedruckt to True; nothing is saved here.
                        objABRechnung.RechnungGedruckt = Not value
                        Exit For
                    End If
                Next
            ElseIf CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
                For Each objGutschrift As clsGutschriftModel In ListeGutschriften
                    If objGutschrift.Row.GutschriftNr = CheckSonstKey Then
                        objGutschrift.GutschriftGedruckt = Not value
                        Exit For
                    End If
                Next
            ElseIf CheckAuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                If MehrereAngeboteMöglich Then
                    For Each ObjAngebot As clsAngebotModel In ListeAngebote
                        If ObjAngebot.NACHTRKZ = CheckSonstKey Then
                            ' With several offers, only the matching offer's gesperrt column
                            ' changes and no SaveChanges follows; the single-offer case saves at
                            ' once.
                            ObjAngebot.Row.gesperrt = Not value
                            Exit For
                        End If
                    Next
                Else
                    AuftragDaten.AngebotGesperrt = Not value
                    SaveChanges()
                End If
            ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung OrElse
                AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                ' This branch tests the order's current AuftragStatus, not CheckAuftragStatus, and
                ' writes the order-wide RechnungGedruckt flag.
                AuftragDaten.RechnungGedruckt = Not value
                SaveChanges()
            End If

            ' Runs for every status, even when no branch above changed a flag.
            RefreshCheckBearbeitenErlaubt()

            PropertyChanged("BearbeitungGesperrt", False)
            PropertyChanged("BearbeitungErlaubt", False)
            PropertyChanged("BearbeitungGesperrtStatusAuftrag", False)
            ' Position collections of the current status are told to re-read AllowEdit,
            ' AllowPosDelete and AllowPosInsert. A collection qualifies when its status matches
            ' and either SonstKey is not relevant for that status or its SonstKey equals the
            ' current one (Not a <> b is a = b).
            If Not PositionenZuStatusCollection Is Nothing Then
                For Each objPositionCollection As clsPositionCollection In PositionenZuStatusCollection
                    If objPositionCollection.AuftragStatus = AuftragStatus AndAlso
                            (Not evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, False) OrElse
                             Not objPositionCollection.SonstKey <> SonstKey) Then
                        objPositionCollection.MyPropertyChanged("AllowEdit")
                        objPositionCollection.MyPropertyChanged("AllowPosDelete")
                        objPositionCollection.MyPropertyChanged("AllowPosInsert")
                    End If
                Next
            End If
        End Set
    End Property

    Public Property Projektbezeichnung() As String

        Get
            Dim objProjekt As tblProjekte.ProjekteRow

            ' The project row is always row 0 of objProjekteDT; an empty table makes this indexer
            ' throw.
            objProjekt = CType(objProjekteDT.Rows(0), tblProjekte.ProjekteRow)
            Return objProjekt.Bezeichnung
        End Get

        Set(ByVal value As String)

            Dim objProjekt As tblProjekte.ProjekteRow

            objProjekt = CType(objProjekteDT.Rows(0), tblProjekte.ProjekteRow)
            objProjekt.Bezeichnung = value
            ' Flags the project selection list for reload before the change notification.
            blnProjektAuswahllisteReload = True
            PropertyChanged("Projektbezeichnung")
        End Set

    End Property

    ''' <summary>
    ''' Anlagedatum
    ''' </summary>
    Public Overridable ReadOnly Property AnlageDatum() As DateTime
        Get
            Return datAnlageDatum
        End Get
    End Property
    Public Property LetzteAenderung As Date
        Get
            ' Returns AuftragDaten.Datum. If reading it throws, for example on a DBNull column of
            ' the typed row, Today is returned instead.
            Try
                LetzteAenderung = AuftragDaten.Datum
            Catch ex As Exception
                ' The Me-qualified assignment calls the setter, which may write Today into the row
                ' and raises the notification; the unqualified assignment below sets the return
                ' value.
                Me.LetzteAenderung = Today
                LetzteAenderung = Today
            End Try
        End Get
        Set(value As Date)
            ' Writes only on a real change (or a null date), only while the gate property is set
            ' and the order is editable; the notification is raised in every case.
            If UpdateLetztAenderungDatum AndAlso
               BearbeitungErlaubt AndAlso
               (AuftragDaten.IsDatumNull OrElse AuftragDaten.Datum <> value) Then
                AuftragDaten.Datum = value
            End If

            PropertyChanged("LetzteAenderung", False)
        End Set
    End Property


    Public Property ArtikelOhneLohnMinutenUebernehmen As Boolean
        Get
            Return blnArtikelOhneLohnMinutenÜbernehmen
        End Get
        Set(value As Boolean)
            If blnArtikelOhneLohnMinutenÜbernehmen <> value Then
                blnArtikelOhneLohnMinutenÜbernehmen = value
                ' Persisted immediately as extra order data, "-1" for True and "0" for False;
                ' setting the same value again does not write.
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(Connection,
                                         AuftragNr,
                                         evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.KeineLohnMinAusArtikelÜbernehmen,
                                         IIf(value, "-1", "0"),
                                         "",
                                         0,
                                         False)
            End If
            PropertyChanged("ArtikelOhneLohnMinutenUebernehmen", False)
        End Set
    End Property

    ''' <summary>
    ''' Finds the clerk stored for a status. Offers, partial invoices, credit notes and delivery
    ''' notes take it from the document matching SonstKey. The Stunden and final-invoice groups load
    ''' it from the extra order data. A missing document, a failed load or any other status group
    ''' gives an empty string.
    ''' </summary>
    Public Function GetSachbearbeiterZuStatus(ByVal _AuftragStatus As evrovanProjektauftrag.TypAuftragStatus,
                                              Optional SonstKey As String = "") As String
        ' The Select works on the group number from GetStatusFürUnterpos, so all statuses that map
        ' to the same number share one case.
        Select Case evrovanProjektauftrag.GetStatusFürUnterpos(_AuftragStatus)
            Case CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot)
                Dim objAngebot As clsAngebotModel

                objAngebot = GetAngebot(SonstKey)
                If Not objAngebot Is Nothing Then
                    Return objAngebot.Sachbearbeiter
                Else
                    Return ""
                End If

            Case CInt(evrovanProjektauftrag.TypAuftragStatus.StatusStunden), CInt(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung)
                Dim Sachbearbeiter As String = ""
                ' The lookup uses the unmapped _AuftragStatus, so Stunden and final-invoice
                ' statuses keep separate stored entries.
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Sachbearbeiter, "", CInt(_AuftragStatus), "", False, False) Then
                    Return Sachbearbeiter
                Else
                    Return ""
                End If

            Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                Dim objABRechnung As clsABRechnungModel

                objABRechnung = GetABRechnung(SonstKey)
                If Not objABRechnung Is Nothing Then
                    Return objABRechnung.Sachbearbeiter
                Else
                    Return ""
                End If
            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                Dim objGutschrift As clsGutschriftModel

                objGutschrift = GetGutschrift(SonstKey)
                If Not objGutschrift Is Nothing Then
                    Return objGutschrift.Sachbearbeiter
                Else
                    Return ""
                End If
            Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                Dim objLieferschein As clsLieferscheinModel

                objLieferschein = GetLieferschein(SonstKey)
                If Not objLieferschein Is Nothing Then
                    Return objLieferschein.Sachbearbeiter
                Else
                    Return ""
                End If

        End Select
        ' Reached only for group numbers without a case above.
        Return ""
    End Function


#End Region


End Class
