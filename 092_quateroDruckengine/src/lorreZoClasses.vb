' Decides which pages and copies of a print job are printed and which printer and paper tray each
' copy and page goes to. clsDruckEingrenzungen holds inclusive page and copy ranges plus ordering
' flags. clsExemplarSchachtSteuerung is one routing rule that ties a copy range and a page range
' to a printer and tray. clsFormVorlageSchachtSteuerung loads these rules from
' Auftrag_Formular_Druckerschacht_Neu and returns the first rule, in load order, that covers a
' given copy and page. Option Compare Text makes the string comparisons here case-insensitive, so
' a printer stored as "standard" still counts as "Standard".
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen


Imports combit.ListLabel25
Imports PrinterAPILibrary
Imports Quatero.Basis.IxmeTo
Imports Quatero.Docbox.Allgemein
Imports Quatero.Docbox


#Region "Klasse clsDruckEingrenzungen"
''' <summary>
''' Holds the page and copy limits for one print run; the default bounds of 1 and 999999 let every
''' page and copy through until a caller narrows them.
''' </summary>
Public Class clsDruckEingrenzungen

#Region "Eigenschaften"


    Public Property AnzahlKopienManuell As Integer
    Public Property VonSeite As Integer = 1
    Public Property BisSeite As Integer = 999999
    Public Property AktuelleSeite As Boolean = False
    Public Property VonExemplar As Integer = 1
    Public Property BisExemplar As Integer = 999999
    Public Property SortierungNachExemplar As Boolean = False
    Public Property LetzteSeiteZuerst As Boolean = False




#End Region

#Region "Member"
    ''' <summary>
    ''' Resets only the page and copy ranges; AnzahlKopienManuell, AktuelleSeite,
    ''' SortierungNachExemplar and LetzteSeiteZuerst keep their current values.
    ''' </summary>
    Public Sub ResetDruckEingrenzungen()
        VonSeite = 1
        BisSeite = 999999
        VonExemplar = 1
        BisExemplar = 999999

    End Sub

    Public Sub SetSeitenEingrenzungFürDruck(VonSeite As Integer, BisSeite As Integer)
        Me.VonSeite = VonSeite
        Me.BisSeite = BisSeite
    End Sub

    Public Sub SetExemplarEingrenzungFürDruck(VonExemplar As Integer, BisExemplar As Integer)
        Me.VonExemplar = VonExemplar
        Me.BisExemplar = BisExemplar
    End Sub
#End Region

#Region "New"
    ''' <summary>
    ''' Same as the full constructor, with AktuelleSeite set to False.
    ''' </summary>
    Public Sub New(AnzahlExemplare As Integer, VonExemplar As Integer, BisExemplar As Integer, VonSeite As Integer, BisSeite As Integer, SortierungNachExemplar As Boolean, LetzteSeiteZuerst As Boolean)
        Me.New(AnzahlExemplare, VonExemplar, BisExemplar, VonSeite, BisSeite, SortierungNachExemplar, LetzteSeiteZuerst, False)

    End Sub

    Public Sub New(AnzahlExemplare As Integer, VonExemplar As Integer, BisExemplar As Integer, VonSeite As Integer, BisSeite As Integer, SortierungNachExemplar As Boolean, LetzteSeiteZuerst As Boolean, AktuelleSeite As Boolean)
        ' A zero bound means "not set": for example, VonExemplar 0 and BisExemplar 0 become the
        ' range 1 to 99999. A zero upper bound becomes 99999 here, while the property default and
        ' ResetDruckEingrenzungen use 999999.
        SetExemplarEingrenzungFürDruck(IIf(VonExemplar = 0, 1, VonExemplar), IIf(BisExemplar = 0, 99999, BisExemplar))
        SetSeitenEingrenzungFürDruck(IIf(VonSeite = 0, 1, VonSeite), IIf(BisSeite = 0, 99999, BisSeite))
        Me.AnzahlKopienManuell = AnzahlExemplare
        Me.SortierungNachExemplar = SortierungNachExemplar
        Me.LetzteSeiteZuerst = LetzteSeiteZuerst
        Me.AktuelleSeite = AktuelleSeite
    End Sub
#End Region

#Region "Funktionen"

    ''' <summary>
    ''' Both bounds are inclusive: with VonSeite 2 and BisSeite 4, pages 2, 3 and 4 return True and
    ''' page 5 returns False.
    ''' </summary>
    Public Function SeiteDrucken(Seite As Integer) As Boolean
        Return (VonSeite <= Seite And Seite <= BisSeite)
    End Function

    Public Function ExemplarDrucken(Exemplar As Integer) As Boolean
        Return (VonExemplar <= Exemplar And Exemplar <= BisExemplar)
    End Function
#End Region

End Class
#End Region

#Region "Klasse clsExemplarSchachtSteuerung"
''' <summary>
''' One routing rule: every page from VonSeite to BisSeite of every copy from VonExemplar to
''' BisExemplar goes to Druckername using tray Schacht.
''' </summary>
Public Class clsExemplarSchachtSteuerung


#Region "Eigenschaften"

    Public Property VonExemplar As Integer
    Public Property BisExemplar As Integer
    Public Property VonSeite As Integer
    Public Property BisSeite As Integer
    Public Property Druckername As String
    Public Property Schacht As clsPrinterInfo.clsPrinterPaperSource
    Public Property LetzteSeiteZuerst As Boolean
#End Region


#Region "New"

    Public Sub New()
        ' Creates an empty tray with number 0 so that Schacht is never Nothing on a rule built
        ' without arguments.
        Schacht = New clsPrinterInfo.clsPrinterPaperSource("", 0)
    End Sub

    Public Sub New(VonExemplar As Integer, BisExemplar As Integer, VonSeite As Integer, BisSeite As Integer, DruckerName As String, SchachtNr As Integer, SchachtText As String, LetzteSeiteZuerst As Boolean)
        Me.VonExemplar = VonExemplar
        Me.BisExemplar = BisExemplar
        Me.VonSeite = VonSeite
        Me.BisSeite = BisSeite
        Me.Druckername = DruckerName
        Me.Schacht = New clsPrinterInfo.clsPrinterPaperSource(SchachtText, SchachtNr)
        Me.LetzteSeiteZuerst = LetzteSeiteZuerst
        Debug.Print("clsExemplarSchachtSteuerung.New")
    End Sub


#End Region

End Class
#End Region

#Region "Klasse clsFormVorlageSchachtSteuerung"
''' <summary>
''' Ordered list of routing rules for one form and template. It keeps two lists, and
''' ELOEinstellungen chooses which one Count, Item and enumeration read. The object is its own
''' enumerator, so one position is shared by every For Each over it.
''' </summary>
Public Class clsFormVorlageSchachtSteuerung
    Implements IEnumerable
    Implements IEnumerator

    Public Property PrinterSettingsGewaehlt As System.Drawing.Printing.PrinterSettings = Nothing

    Private objCol As New Collection
    Private objColELO As New Collection

    ''' <summary>
    ''' Enumeration position. It starts at 0 after Reset, and MoveNext advances it before Current
    ''' reads, so Current sees positions 1 to Count, matching the 1-based indexing of the VB
    ''' Collection.
    ''' </summary>
    Private intIndex As Integer
    Private intFormNummer As Integer
    Private intVorlageNr As Integer

    ''' <summary>
    ''' Both names are read once, when the object is built, and become the RechnerName keys that
    ''' LoadDruckForm searches on.
    ''' </summary>
    Private strRechnerName As String = My.Computer.Name
    Private strWindowsUserName As String = GetUserName()

    Private blnELOEinstellungen As Boolean = False


    Public Property FormNummer As Integer
        Get
            Return intFormNummer
        End Get

        Set(intWert As Integer)
            intFormNummer = intWert
        End Set
    End Property


    Public Property VorlageNr As Integer
        Get
            Return intVorlageNr
        End Get

        Set(intWert As Integer)
            intVorlageNr = intWert
        End Set
    End Property


    Public Property ELOEinstellungen As Boolean
        Get
            Return blnELOEinstellungen
        End Get

        Set(BlnWert As Boolean)
            ' Turning the ELO mode on while its list is empty loads rules with the stored form and
            ' template numbers, so set FormNummer and VorlageNr first.
            blnELOEinstellungen = BlnWert
            If BlnWert = True And objColELO.Count = 0 Then
                LoadDruckForm(intFormNummer, intVorlageNr)
            End If

        End Set
    End Property


    ''' <summary>
    ''' The FormNummer argument is matched against the FormStatus column and VorlageNr against the
    ''' FormNummer column. Rules are appended to objCol without clearing it, so after a second call
    ''' the earlier rules still match first.
    ''' </summary>
    Public Sub LoadDruckForm(FormNummer As Integer, VorlageNr As Integer)
        Dim DS As New DataSet
        Dim DR As DataRow
        Dim con As New SqlClient.SqlConnection(SqlConnect.GetConnectionString)

        con.Open()

        ' Stored so that a later ELOEinstellungen = True can reload with the same numbers.
        intVorlageNr = VorlageNr
        intFormNummer = FormNummer

        ' Errors after this point show a message box and continue with the next statement. A
        ' failure in con.Open above is not handled here and reaches the caller.
        On Error GoTo L0
        ' Tries the most specific key first: computer*user, then the computer alone, then
        ' $GLOBAL$*user, then $GLOBAL$. Single quotes in the names are doubled, while the numbers
        ' are inserted as they are. Only rows with VonExemplar above 0 count as routing rules,
        ' ordered by copy and then page.
        DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "*" & Replace(strWindowsUserName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
        If DS.Tables(0).Rows.Count = 0 Then
            DS.Clear()
            DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
            If DS.Tables(0).Rows.Count = 0 Then
                DS.Clear()
                DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='$GLOBAL$*" & Replace(strWindowsUserName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                If DS.Tables(0).Rows.Count = 0 Then
                    DS.Clear()
                    DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='$GLOBAL$' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar>0 ORDER BY VonExemplar, VonSeite")
                End If
            End If

        End If
        If DS.Tables(0).Rows.Count > 0 Then
            For Each DR In DS.Tables(0).Rows
                ' The printer name "Standard" means the system default printer, with tray 0 and
                ' the text "Standard"; any other row keeps its stored printer and tray.
                If DR("Drucker") = "Standard" Then
                    ' Normalises stored bounds: a BisExemplar of 0 becomes 1, a VonSeite of 0
                    ' becomes 1, and a BisSeite of 0 becomes 99999, so a row with only VonExemplar
                    ' 2 set covers copy 2, pages 1 to 99999.
                    Me.Add(New clsExemplarSchachtSteuerung(DR("VonExemplar"), Math.Max(DR("BisExemplar"), 1), Math.Max(DR("VonSeite"), 1), IIf(DR("BisSeite") = 0, 99999, DR("BisSeite")), GetDefaultPrinter(), 0, "Standard", DR("LetzteSeiteZuerst")))
                Else
                    Me.Add(New clsExemplarSchachtSteuerung(DR("VonExemplar"), Math.Max(DR("BisExemplar"), 1), Math.Max(DR("VonSeite"), 1), IIf(DR("BisSeite") = 0, 99999, DR("BisSeite")), DR("Drucker"), DR("SchachtNr"), DR("SchachtText"), DR("LetzteSeiteZuerst")))
                End If
            Next
        Else
            ' With no matching row at any key level, one catch-all rule sends copies 1 to 999 and
            ' pages 1 to 99999 to the default printer.
            Me.Add(New clsExemplarSchachtSteuerung(1, 999, 1, 99999, GetDefaultPrinter(), 0, "Standard", False))
        End If

        DS.Clear()
        ' Rows with VonExemplar -1 are looked up separately, first by computer name and then by
        ' $GLOBAL$, without the user-specific keys.
        DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar=-1")
        If DS.Tables(0).Rows.Count = 0 Then
            DS.Clear()
            DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='$GLOBAL$' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar=-1")
        End If

        ' The ELO list is replaced by a new collection here, so any rules added earlier with
        ' AddELOSchacht are dropped.
        objColELO = New Collection
        For Each DR In DS.Tables(0).Rows
            If DR("VonExemplar") = -1 Then

            End If
        Next
        con.Close()

        Exit Sub
L0:
        MsgBox(Err.Description)
        Resume Next
    End Sub


    ''' <summary>
    ''' Runs the same VonExemplar -1 lookup as the end of LoadDruckForm, but without an error
    ''' handler, so exceptions reach the caller.
    ''' </summary>
    Public Sub LoadELODruckForm(FormNummer As Integer, VorlageNr As Integer)
        Dim DS As New DataSet
        Dim con As New SqlClient.SqlConnection(SqlConnect.GetConnectionString)

        con.Open()


        DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='" & Replace(strRechnerName, "'", "''") & "' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar=-1")
        If DS.Tables(0).Rows.Count = 0 Then
            DS.Clear()
            DS = SqlConnect.OpenDataset(con, "SELECT * FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName='$GLOBAL$' AND FormNummer=" & VorlageNr & " AND FormStatus=" & FormNummer & " AND VonExemplar=-1")
        End If

        objColELO = New Collection
        For Each DR In DS.Tables(0).Rows
            If DR("VonExemplar") = -1 Then

            End If
        Next
        con.Close()

    End Sub


    ''' <summary>
    ''' Counts whichever list ELOEinstellungen currently selects.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            If ELOEinstellungen Then
                Return objColELO.Count
            End If
            Return objCol.Count
        End Get
    End Property

    ''' <summary>
    ''' The index is 1-based because both lists are VB Collections.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal intI As Integer) As clsExemplarSchachtSteuerung
        Get
            If ELOEinstellungen Then
                Return objColELO(intI)
            End If
            Return objCol(intI)
        End Get
    End Property

    ''' <summary>
    ''' Adds two rules for copies 1 to 99 that use the same printer and tray: one for page 1 and one
    ''' for pages 2 to 9999.
    ''' </summary>
    Public Sub Add(ByVal DruckerName As String, ByVal SchachtNr As Integer, ByVal SchachtText As String)
        Add(New clsExemplarSchachtSteuerung(1, 99, 1, 1, DruckerName, SchachtNr, SchachtText, False))
        Add(New clsExemplarSchachtSteuerung(1, 99, 2, 9999, DruckerName, SchachtNr, SchachtText, False))
    End Sub

    Public Sub AddELOSchacht(ByVal S As clsExemplarSchachtSteuerung)
        objColELO.Add(S)
    End Sub

    Public Sub Add(ByVal S As clsExemplarSchachtSteuerung)
        objCol.Add(S)
    End Sub

    ''' <summary>
    ''' Returns this object itself after resetting its position, so a loop started inside another
    ''' loop over the same instance resets the outer loop's position.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Reset()
        Return Me
    End Function

    ReadOnly Property Current As Object Implements System.Collections.IEnumerator.Current
        Get
            If ELOEinstellungen Then
                If intIndex <= objColELO.Count Then Return objColELO(intIndex)

                Return Nothing

            Else
                If intIndex <= objCol.Count Then Return objCol(intIndex)

                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Stops when the position reaches the Count of the list that ELOEinstellungen selects, so an
    ''' empty list yields nothing.
    ''' </summary>
    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        If ELOEinstellungen Then
            If intIndex < objColELO.Count Then
                intIndex += 1
                Return True
            Else
                Return False
            End If

        Else

            If intIndex < objCol.Count Then
                intIndex += 1
                Return True
            Else
                Return False
            End If

        End If
    End Function

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
        intIndex = 0
    End Sub


    ''' <summary>
    ''' Returns "" when no rule covers the copy and page; SchachtNr returns 0 and SchachtText
    ''' returns "" in the same case.
    ''' </summary>
    Public Function Drucker(ByVal Exemplar As Integer, DruckSeite As Integer) As String
        Dim S As clsExemplarSchachtSteuerung
        S = Me.FindSchachtInfo(Exemplar, DruckSeite)
        If IsNothing(S) = False Then
            Return S.Druckername
        Else
            Return ""
        End If
    End Function

    Public Function SchachtNr(ByVal Exemplar As Integer, DruckSeite As Integer) As Integer
        Dim S As clsExemplarSchachtSteuerung
        S = Me.FindSchachtInfo(Exemplar, DruckSeite)
        If IsNothing(S) = False Then
            Return S.Schacht.SchachtNummer
        Else
            Return 0
        End If
    End Function

    Public Function SchachtText(ByVal Exemplar As Integer, DruckSeite As Integer) As String
        Dim S As clsExemplarSchachtSteuerung
        S = Me.FindSchachtInfo(Exemplar, DruckSeite)
        If IsNothing(S) = False Then
            Return S.Schacht.SchachtName
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns the first match in load order. For example, with rules (copy 1, page 1, tray 2) and
    ''' (copies 1–999, pages 1–99999, tray 0), copy 1 page 1 gets tray 2 and copy 1 page 3 gets tray
    ''' 0. It returns Nothing if no rule matches.
    ''' </summary>
    Public Function FindSchachtInfo(ByVal Exemplar As Integer, ByVal DruckSeite As Integer) As clsExemplarSchachtSteuerung
        For Each S As clsExemplarSchachtSteuerung In Me
            If S.VonExemplar <= Exemplar And Exemplar <= S.BisExemplar And S.VonSeite <= DruckSeite And DruckSeite <= S.BisSeite Then
                Return S
            End If
        Next

        Return Nothing

    End Function


    ''' <summary>
    ''' Uses only the rule that covers page 1 of the given copy; returns False when there is no such
    ''' rule.
    ''' </summary>
    Public Function LetzteSeiteZuerst(Exemplar As Integer) As Boolean
        Dim S As clsExemplarSchachtSteuerung
        S = Me.FindSchachtInfo(Exemplar, 1)
        If IsNothing(S) = False Then Return S.LetzteSeiteZuerst

        Return False
    End Function

    Public Sub New()
        Debug.Print("clsFormVorlageSchachtSteuerung.New")
    End Sub


End Class
#End Region

#Region "Klasse clsPreviewDatei"
''' <summary>
''' Thin subclass of the combit library's PreviewFile that only forwards a file name to the base
''' constructor.
''' </summary>
Public Class clsPreviewDatei
    Inherits PreviewFile

    Public Sub New(Dateiname As String)
        MyBase.New(Dateiname)
    End Sub

    Public Sub New()
        ' Builds the base with an empty file name.
        MyBase.New("")
    End Sub
End Class
#End Region
