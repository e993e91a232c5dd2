' Wraps one address of a web order so a WPF view can bind to it. Each data property reads and
' writes a private field until a WebBest_Adresse row exists; after that it goes straight to that
' row, and setting it raises PropertyChanged. SaveToDB creates that row on its first call and
' writes it through a table adapter, and from then on the object stays bound to the row.
' MoeglicheAdressen searches the address master table for candidates, and MoeglicheAdressenView
' exposes them as a collection view whose current item drives SetZugeordneteAdresse. That method
' links one master record and copies its invoice, email and notification settings into Parent,
' while EingabeEMail lets the user edit the email and offers to write it back to the linked
' record. Option Compare Text makes every string = and <> comparison here case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows.Data
Imports Quatero.Basis.WPF

Public Class clsWebBestAdresse
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Nothing until the object wraps a stored row or SaveToDB has inserted one; every data
    ''' property checks it to choose between its private field and the row.
    ''' </summary>
    Private objRow As tblWebBest_Adresse.WebBest_AdresseRow

#Region " Öffentliche Funktionen "
    Public Sub SaveToDB()
        Dim Row As tblWebBest_Adresse.WebBest_AdresseRow
        If objRow Is Nothing Then
            ' A fresh typed DataTable is created only to host the new row; the row is added to it
            ' further down, after all columns are set.
            Row = (New tblWebBest_Adresse.WebBest_AdresseDataTable).NewWebBest_AdresseRow()
        Else
            Row = objRow
        End If
        ' For a wrapped row the properties already read this same row, so these copies change
        ' nothing there; for a new row they move the field values into the columns.
        Row.Art = Art
        ' Needs Parent to be set, because the order's ID links this address to its head record.
        Row.KopfID = Parent.ID
        Row.Quell_KundenNr = Quell_KundenNr
        Row.Anrede = Anrede
        Row.Anrede_Titel = Anrede_Titel
        Row.SuchName = SuchName
        Row.Name1 = Name1
        Row.Name2 = Name2
        Row.Strasse = Strasse
        Row.Land = Land
        Row.PLZ = PLZ
        Row.Ort = Ort
        Row.Telefon = Telefon
        Row.Fax = Fax
        Row.eMail = eMail
        Row.Handy = Handy
        Row.AdrGruppeZugeordnet = 0
        Row.AdrNummerZugeordnet = 0
        Row.Kostenstelle = Kostenstelle
        Row.Postfach = Postfach
        Row.PackstationNr = PackstationNr
        ' Keeping the new row in objRow switches every property over to it, so a second SaveToDB
        ' updates this row instead of inserting another one.
        If objRow Is Nothing Then
            Row.Table.Rows.Add(Row)
            objRow = Row
        End If
        Dim Adapter As New tblWebBest_AdresseTableAdapters.WebBest_AdresseTableAdapter
        ' Update sends every added or modified row of the row's table, so for a wrapped row it
        ' also writes any other changed rows in that table.
        Adapter.Update(CType(Row.Table, tblWebBest_Adresse.WebBest_AdresseDataTable))
        Adapter = Nothing
    End Sub

    Private objMoeglicheAdressen As ObservableCollection(Of tblAdressen.AdressenRow)
    Public ReadOnly Property MoeglicheAdressen As ObservableCollection(Of tblAdressen.AdressenRow)
        Get
            If objMoeglicheAdressen Is Nothing Then objMoeglicheAdressen = New ObservableCollection(Of tblAdressen.AdressenRow)
            ' The search runs only while the list is empty and either the assigned group or the
            ' assigned number is 0; once the list holds rows, later reads return it unchanged.
            If objMoeglicheAdressen.Count = 0 AndAlso (AdrGruppeZugeordnet = 0 OrElse AdrNummerZugeordnet = 0) Then
                Dim Tab As tblAdressen.AdressenDataTable = Nothing, TA As New tblAdressenTableAdapters.AdressenTableAdapter
                ' The source customer number is tried first; an empty number leaves Tab as
                ' Nothing.
                If Quell_KundenNr <> "" Then
                    Tab = TA.GetDataByWebBestKundenNr(Quell_KundenNr)
                End If
                ' AndAlso binds tighter than OrElse. The name search therefore runs whenever no
                ' customer search ran, even with an empty Name1, and otherwise only when that
                ' search found nothing and Name1 is set.
                If Tab Is Nothing OrElse Tab.Rows.Count = 0 AndAlso Name1 <> "" Then
                    Dim Parts() As String = Split(Name1, " ")
                    ' The first query builds a new table from SuchName and Ort. With
                    ' ClearBeforeFill off, the second appends rows matching the first two words of
                    ' Name1: "Hans Meier" searches with "Hans" and "Meier", while a one-word Name1
                    ' skips it.
                    Tab = TA.GetDataByNamenFelderLike(SuchName, SuchName, Ort)
                    TA.ClearBeforeFill = False
                    If Parts.Length > 1 Then
                        TA.FillByNamenFelderLike(Tab, Parts(0), Parts(1), Ort)
                    End If
                    ' Restores the default so later fills on this adapter clear the table again.
                    TA.ClearBeforeFill = True
                End If
                ' Email matches are appended to whatever table the earlier searches produced, or
                ' form the table when no search ran.
                If eMail <> "" Then
                    If Tab Is Nothing Then
                        Tab = TA.GetDataBy_eMail(eMail)
                    Else
                        TA.ClearBeforeFill = False
                        TA.FillBy_eMail(Tab, eMail)
                    End If
                End If
                TA = Nothing
                If Not Tab Is Nothing AndAlso Tab.Rows.Count > 0 Then
                    Dim Gefundenes As tblAdressen.AdressenRow = Nothing
                    For Each Row As tblAdressen.AdressenRow In Tab.Rows
                        objMoeglicheAdressen.Add(Row)
                        ' Under Option Compare Text this match ignores letter case; when several
                        ' rows match, the last one in the table is kept.
                        If Row.eMail = eMail Then Gefundenes = Row
                    Next
                    ' An email match is preferred; otherwise the first candidate is selected.
                    ' Either way its Nummer is assigned under group 1.
                    If Not Gefundenes Is Nothing Then
                        MoeglicheAdressenView.MoveCurrentTo(Gefundenes)
                        SetZugeordneteAdresse(1, CType(MoeglicheAdressenView.CurrentItem, tblAdressen.AdressenRow).Nummer)
                    ElseIf objMoeglicheAdressen.Count >= 1 Then
                        MoeglicheAdressenView.MoveCurrentToPosition(0)
                        SetZugeordneteAdresse(1, CType(MoeglicheAdressenView.CurrentItem, tblAdressen.AdressenRow).Nummer)
                    End If
                End If
            End If
            ' Runs on every read, so the order is flagged for processing exactly when an address
            ' number is assigned.
            Parent.Verarbeiten = (AdrNummerZugeordnet <> 0)
            Return objMoeglicheAdressen
        End Get
    End Property
    Private WithEvents objMoeglicheAdressenView As ICollectionView
    ''' <summary>
    ''' Created on the first read, over the candidate list; reading it can therefore trigger the
    ''' search in MoeglicheAdressen.
    ''' </summary>
    Public ReadOnly Property MoeglicheAdressenView As ICollectionView
        Get
            If objMoeglicheAdressenView Is Nothing Then
                objMoeglicheAdressenView = CollectionViewSource.GetDefaultView(MoeglicheAdressen)
                ' Each change of the current item, whether from the user or from code, becomes an
                ' assignment through GewaehlteAdresseChanged.
                AddHandler objMoeglicheAdressenView.CurrentChanged, AddressOf GewaehlteAdresseChanged
            End If
            Return objMoeglicheAdressenView
        End Get
    End Property
    Private Sub GewaehlteAdresseChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A cleared selection or an item that is not an address row is ignored; otherwise the
        ' selected record is assigned under group 1.
        If objMoeglicheAdressenView.CurrentItem IsNot Nothing AndAlso TypeOf objMoeglicheAdressenView.CurrentItem Is tblAdressen.AdressenRow Then
            Dim Zeile As tblAdressen.AdressenRow = CType(objMoeglicheAdressenView.CurrentItem, tblAdressen.AdressenRow)
            SetZugeordneteAdresse(1, Zeile.Nummer)
        End If
    End Sub

    ''' <summary>
    ''' The master record last linked by SetZugeordneteAdresse; it stays Nothing until a lookup
    ''' succeeds.
    ''' </summary>
    Private objZugeordneteAdresse As tblAdressen.AdressenRow = Nothing
    ''' <summary>
    ''' Binding target for typing a number by hand. The number is always looked up in group 1, and
    ''' Parent is flagged for processing for any non-zero value, even when no record is found.
    ''' </summary>
    Public Property EingabeAdrNummerZugeordnet As Integer
        Get
            Return AdrNummerZugeordnet
        End Get
        Set(ByVal value As Integer)
            SetZugeordneteAdresse(1, value)
            Parent.Verarbeiten = (value <> 0)
            PropertyChanged("EingabeAdrNummerZugeordnet")
            PropertyChanged("AdrNummerZugeordnet")
        End Set
    End Property
    ''' <summary>
    ''' Looks for the record first in the candidate list and only then in the database. The record
    ''' found is made the view's current item and remembered, and its settings are copied to Parent.
    ''' </summary>
    Public Sub SetZugeordneteAdresse(ByVal Gruppe As Byte, ByVal Nummer As Integer)
        Dim Exists As Boolean
        Dim Tab As tblAdressen.AdressenDataTable = Nothing
        If MoeglicheAdressen.Count > 0 Then
            ' Reusing the candidates' own table makes a record loaded below end up in the same
            ' table as the listed rows.
            Tab = CType(MoeglicheAdressen(0).Table, tblAdressen.AdressenDataTable)
            For Each Adresse As tblAdressen.AdressenRow In MoeglicheAdressen
                If Adresse.Gruppe = Gruppe AndAlso Adresse.Nummer = Nummer Then
                    objMoeglicheAdressenView.MoveCurrentTo(Adresse)
                    objZugeordneteAdresse = Adresse
                    Exists = True
                    ' Only the number is stored here; AdrGruppeZugeordnet is not changed by this
                    ' method.
                    AdrNummerZugeordnet = Nummer
                    Exit For
                End If
            Next
        End If
        If Not Exists Then
            ' The record is not in the list, so it is read from the database by group and number.
            Dim TA As New tblAdressenTableAdapters.AdressenTableAdapter
            If Tab Is Nothing Then
                Tab = TA.GetDataByGruppeNummer(Gruppe, Nummer)
            Else
                TA.ClearBeforeFill = False
                TA.FillByGruppeNummer(Tab, Gruppe, Nummer)
            End If
            TA = Nothing
            ' Only the requested record is added to the list, and Refresh lets the view see it
            ' before it becomes current. MoveCurrentTo raises CurrentChanged, whose handler calls
            ' back into this method with group 1; that nested call finds the row in the list and
            ' stores its number.
            For Each Adresse As tblAdressen.AdressenRow In Tab
                If Adresse.Gruppe = Gruppe AndAlso Adresse.Nummer = Nummer Then
                    objMoeglicheAdressen.Add(Adresse)
                    objMoeglicheAdressenView.Refresh()
                    objMoeglicheAdressenView.MoveCurrentTo(Adresse)
                    objZugeordneteAdresse = Adresse
                    Exit For
                End If
            Next
        End If
        ' If no record was found, objZugeordneteAdresse keeps any earlier value, and that record's
        ' settings are copied again.
        If Not objZugeordneteAdresse Is Nothing Then
            ' Business customers (FirmenKunde) get an invoice; all other customers do not.
            If objZugeordneteAdresse.FirmenKunde Then
                Parent.RechnungErstellen = True
            Else
                Parent.RechnungErstellen = False
            End If
            ' Goes through eMail rather than EingabeEMail, so the master record's address replaces
            ' this one without a prompt.
            eMail = objZugeordneteAdresse.eMail
            Parent.eMailBeiWareneingang = objZugeordneteAdresse.Nachricht_Wareneingang_eMail
            Parent.eMailBeiFehlmeldung = objZugeordneteAdresse.Nachricht_Fehlermeldung_eMail
            Parent.SMSBeiWareneingang = objZugeordneteAdresse.Nachricht_Wareneingang_SMS
            Parent.SMSBeiFehlmeldung = objZugeordneteAdresse.Nachricht_Fehlermeldung_SMS
            Parent.Anrufen = objZugeordneteAdresse.Anrufen
        End If
    End Sub

    Public ReadOnly Property ZugeordneteAdresse As tblAdressen.AdressenRow
        Get
            ' Without an explicit assignment the view's current item is returned; it is Nothing
            ' when nothing is selected.
            If objZugeordneteAdresse Is Nothing Then
                Return CType(MoeglicheAdressenView.CurrentItem, tblAdressen.AdressenRow)
            Else
                Return objZugeordneteAdresse
            End If
        End Get
    End Property
#End Region

#Region " Datenfelder "
    ''' <summary>
    ''' Every data property below follows one pattern: it uses the field while objRow is Nothing and
    ''' the row's column afterwards, and its setter raises PropertyChanged under its own name.
    ''' </summary>
    Private bytArt As Byte
    Public Property Art As Byte
        Get
            If objRow Is Nothing Then
                Return bytArt
            Else
                Return objRow.Art
            End If
        End Get
        Set(ByVal value As Byte)
            If objRow Is Nothing Then
                bytArt = value
            Else
                objRow.Art = value
            End If
            PropertyChanged("Art")
        End Set
    End Property

    Private strQuell_KundenNr As String
    Public Property Quell_KundenNr As String
        Get
            If objRow Is Nothing Then
                Return strQuell_KundenNr
            Else
                Return objRow.Quell_KundenNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strQuell_KundenNr = value
            Else
                objRow.Quell_KundenNr = value
            End If
            PropertyChanged("Quell_KundenNr")
        End Set
    End Property

    Private strAnrede As String
    Public Property Anrede As String
        Get
            If objRow Is Nothing Then
                Return strAnrede
            Else
                Return objRow.Anrede
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strAnrede = value
            Else
                objRow.Anrede = value
            End If
            PropertyChanged("Anrede")
        End Set
    End Property

    Private strAnrede_Titel As String
    Public Property Anrede_Titel As String
        Get
            If objRow Is Nothing Then
                Return strAnrede_Titel
            Else
                Return objRow.Anrede_Titel
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strAnrede_Titel = value
            Else
                objRow.Anrede_Titel = value
            End If
            PropertyChanged("Anrede_Titel")
        End Set
    End Property

    Private strSuchName As String
    Public Property SuchName As String
        Get
            If objRow Is Nothing Then
                Return strSuchName
            Else
                Return objRow.SuchName
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strSuchName = value
            Else
                objRow.SuchName = value
            End If
            PropertyChanged("SuchName")
        End Set
    End Property

    Private strName1 As String
    Public Property Name1 As String
        Get
            If objRow Is Nothing Then
                Return strName1
            Else
                Return objRow.Name1
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strName1 = value
            Else
                objRow.Name1 = value
            End If
            PropertyChanged("Name1")
        End Set
    End Property

    Private strName2 As String
    Public Property Name2 As String
        Get
            If objRow Is Nothing Then
                Return strName2
            Else
                Return objRow.Name2
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strName2 = value
            Else
                objRow.Name2 = value
            End If
            PropertyChanged("Name2")
        End Set
    End Property

    Private strStrasse As String
    Public Property Strasse As String
        Get
            If objRow Is Nothing Then
                Return strStrasse
            Else
                Return objRow.Strasse
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strStrasse = value
            Else
                objRow.Strasse = value
            End If
            PropertyChanged("Strasse")
        End Set
    End Property

    Private strLand As String
    Public Property Land As String
        Get
            If objRow Is Nothing Then
                Return strLand
            Else
                Return objRow.Land
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strLand = value
            Else
                objRow.Land = value
            End If
            PropertyChanged("Land")
        End Set
    End Property

    Private strPLZ As String
    Public Property PLZ As String
        Get
            If objRow Is Nothing Then
                Return strPLZ
            Else
                Return objRow.PLZ
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strPLZ = value
            Else
                objRow.PLZ = value
            End If
            PropertyChanged("PLZ")
        End Set
    End Property

    Private strOrt As String
    Public Property Ort As String
        Get
            If objRow Is Nothing Then
                Return strOrt
            Else
                Return objRow.Ort
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strOrt = value
            Else
                objRow.Ort = value
            End If
            PropertyChanged("Ort")
        End Set
    End Property

    Private strTelefon As String
    Public Property Telefon As String
        Get
            If objRow Is Nothing Then
                Return strTelefon
            Else
                Return objRow.Telefon
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strTelefon = value
            Else
                objRow.Telefon = value
            End If
            PropertyChanged("Telefon")
        End Set
    End Property

    Private strFax As String
    Public Property Fax As String
        Get
            If objRow Is Nothing Then
                Return strFax
            Else
                Return objRow.Fax
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strFax = value
            Else
                objRow.Fax = value
            End If
            PropertyChanged("Fax")
        End Set
    End Property

    Private streMail As String
    Public Property eMail As String
        Get
            If objRow Is Nothing Then
                Return streMail
            Else
                Return objRow.eMail
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                streMail = value
            Else
                objRow.eMail = value
            End If
            ' EingabeEMail reads this value, so bindings to both names are notified.
            PropertyChanged("eMail")
            PropertyChanged("EingabeEMail")
        End Set
    End Property
    ''' <summary>
    ''' Edit path for the email that can also change the linked master record; plain code
    ''' assignments use eMail instead.
    ''' </summary>
    Public Property EingabeEMail As String
        Get
            Return eMail
        End Get
        Set(ByVal value As String)
            ' Applies only when a number is assigned and a master record is known; otherwise only
            ' the local value changes.
            If AdrNummerZugeordnet > 0 AndAlso Not ZugeordneteAdresse Is Nothing Then
                ' The comparison ignores case, so a value that differs only in letter case causes
                ' no prompt.
                If ZugeordneteAdresse.eMail <> value Then
                    ' An empty master email can be filled in after one confirmation.
                    If ZugeordneteAdresse.eMail = "" Then
                        Select Case EvrovanWpfMsgBox.ShowSimple("eMail Adresse bei den Adressstammdaten eintragen?", "eMail Änderung", "Ja, eintragen", "Nicht eintragen")
                            Case MsgBoxResult.Yes
                                ZugeordneteAdresse.eMail = value
                                ' Update with a single row writes just that row back to the
                                ' address table.
                                Using TA As New tblAdressenTableAdapters.AdressenTableAdapter
                                    TA.Update(ZugeordneteAdresse)
                                End Using
                        End Select
                    Else
                        ' An empty value never clears a stored master email; a different non-empty
                        ' value replaces it only after the user confirms.
                        If value <> "" AndAlso EvrovanWpfMsgBox.ShowSimple("eMail Adresse in den Adressstammdaten von " & ZugeordneteAdresse.eMail & " in " & value & " ändern?", "eMail Änderung", "Ja, ändern", "Nicht ändern") = MsgBoxResult.Yes Then
                            ZugeordneteAdresse.eMail = value
                            Using TA As New tblAdressenTableAdapters.AdressenTableAdapter
                                TA.Update(ZugeordneteAdresse)
                            End Using
                        End If
                    End If
                End If
            End If
            ' The local email takes the new value whether or not the master record was changed.
            eMail = value

        End Set
    End Property

    Private strHandy As String
    Public Property Handy As String
        Get
            If objRow Is Nothing Then
                Return strHandy
            Else
                Return objRow.Handy
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strHandy = value
            Else
                objRow.Handy = value
            End If
            PropertyChanged("Handy")
        End Set
    End Property

    Private bytAdrGruppeZugeordnet As Byte
    Public Property AdrGruppeZugeordnet As Byte
        Get
            If objRow Is Nothing Then
                Return bytAdrGruppeZugeordnet
            Else
                Return objRow.AdrGruppeZugeordnet
            End If
        End Get
        Set(ByVal value As Byte)
            If objRow Is Nothing Then
                bytAdrGruppeZugeordnet = value
            Else
                objRow.AdrGruppeZugeordnet = value
            End If
            PropertyChanged("AdrGruppeZugeordnet")
        End Set
    End Property

    Private intAdrNummerZugeordnet As Integer
    Public Property AdrNummerZugeordnet As Integer
        Get
            If objRow Is Nothing Then
                Return intAdrNummerZugeordnet
            Else
                Return objRow.AdrNummerZugeordnet
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing Then
                intAdrNummerZugeordnet = value
            Else
                objRow.AdrNummerZugeordnet = value
            End If
            ' EingabeAdrNummerZugeordnet reads this value, so bindings to both names are notified.
            PropertyChanged("AdrNummerZugeordnet")
            PropertyChanged("EingabeAdrNummerZugeordnet")
        End Set
    End Property

    Private strKostenstelle As String
    Public Property Kostenstelle As String
        Get
            If objRow Is Nothing Then
                Return strKostenstelle
            Else
                Return objRow.Kostenstelle
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strKostenstelle = value
            Else
                objRow.Kostenstelle = value
            End If
            PropertyChanged("Kostenstelle")
        End Set
    End Property

    Private strPostfach As String
    Public Property Postfach As String
        Get
            If objRow Is Nothing Then
                Return strPostfach
            Else
                Return objRow.Postfach
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strPostfach = value
            Else
                objRow.Postfach = value
            End If
            PropertyChanged("Postfach")
        End Set
    End Property

    ''' <summary>
    ''' The interface's event is implemented under this private name, which frees the name
    ''' PropertyChanged for the public method that raises it.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Called by every setter with the property name so that bound WPF controls refresh.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    Private strPackstationNr As String
    Public Property PackstationNr As String
        Get
            If objRow Is Nothing Then
                Return strPackstationNr
            Else
                Return objRow.PackstationNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strPackstationNr = value
            Else
                objRow.PackstationNr = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The order this address belongs to. SaveToDB, the assignment code and the MoeglicheAdressen
    ''' getter all use it, so it must be set before any of them runs.
    ''' </summary>
    Property Parent As clsWebBestVorgang


#End Region

#Region " statische Hilfsfunktionen "
    ''' <summary>
    ''' Asks the stored procedure Adr_FreieNummerSuchen for a free address number in group 1, using
    ''' the connection of an article table adapter.
    ''' </summary>
    Public Shared Function NeueAdrNummer() As Integer
        'KundenNr wird ermittelt
        Dim cmd As New System.Data.SqlClient.SqlCommand
        Dim adp As New System.Data.SqlClient.SqlDataAdapter
        Dim tbl As New System.Data.DataSet
        With New tblArtikelTableAdapters.ArtikelTableAdapter
            cmd.Connection = .Connection
            ' The connection is opened by hand, and SqlDataAdapter.Fill leaves a connection open
            ' when it was already open before the call.
            cmd.Connection.Open()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "Adr_FreieNummerSuchen"
            ' The search runs in group 1 and starts at number 1.
            cmd.Parameters.Add("@SuchGruppe", SqlDbType.TinyInt).Value = CByte(1)
            cmd.Parameters.Add("@SuchNummer", SqlDbType.Int).Value = CInt(1)
            adp.SelectCommand = cmd
            adp.Fill(tbl)
        End With
        ' The number is the first cell of the first result table; a result without rows throws
        ' here.
        Return CInt(tbl.Tables(0).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Creates a group-1 master address from this web address under a freshly found number, then
    ''' links it.
    ''' </summary>
    Public Sub InAdressenAnlegen()
        Dim tbl As New tblAdressen.AdressenDataTable
        Dim row As tblAdressen.AdressenRow = tbl.NewAdressenRow
        row.Gruppe = 1
        row.Nummer = NeueAdrNummer()
        ' Values are cut to the column widths, so a 45-character name is stored as its first 40
        ' characters; email allows 80 and PLZ 8.
        row.SuchName = Left(SuchName, 40)
        row.Name1 = Left(Name1, 40)
        row.Name2 = Left(Name2, 40)
        row.PLZ = Left(PLZ, 8)
        row.Ort = Left(Ort, 40)
        row.Strasse = Left(Strasse, 40)
        row.eMail = Left(eMail, 80)
        tbl.AddAdressenRow(row)
        With New tblAdressenTableAdapters.AdressenTableAdapter
            ' The new row is the only row in this table, so Update inserts just this record.
            .Update(tbl)
        End With
        ' The new record is not among the candidates yet, so SetZugeordneteAdresse loads it from
        ' the database and appends it to the list.
        SetZugeordneteAdresse(row.Gruppe, row.Nummer)
    End Sub
#End Region

    ''' <summary>
    ''' Builds an unsaved address of the given kind, so its values live in the private fields until
    ''' SaveToDB.
    ''' </summary>
    Public Sub New(ByVal AdrArt As Byte, ByVal AParent As clsWebBestVorgang)
        Parent = AParent
        Art = AdrArt
    End Sub
    ''' <summary>
    ''' Wraps an existing stored row; because objRow is set first, every property reads and writes
    ''' that row from the start.
    ''' </summary>
    Public Sub New(ByVal R As tblWebBest_Adresse.WebBest_AdresseRow, ByVal AParent As clsWebBestVorgang)
        objRow = R
        Parent = AParent
    End Sub
End Class
