' Settings view model for the branch module. The constructor loads stored preferences, takes the
' first Filialverbund row as the own group, and copies every stored Filialen row into
' FilialenListe. Only after that fill does it attach handlers to the collection's ItemAdded,
' ItemDeleted and ItemChanged events, which write each list change back to FilialModul2_Filialen
' through table adapters. Because of this order, the Add calls made while loading run before any
' handler exists and cannot reach the database. The commands add a branch with the next free
' FilialID, remove the selected branch after confirmation, or import branches from a central
' database. Changing the own group ID or name rewrites the single Filialverbund row, and an ID
' change is also copied into every list entry.
Imports System.ComponentModel
Imports System.Data.DataRowView
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Quatero.Basis.WPF.EvrovanUIModelBase
Imports Belletra.Basis.tbl_FilialModul2_Filialen
Imports Belletra.Basis.tbl_FilialModul2_Filialverbund

''' <summary>
''' SetAndNotify comes from the ViewModelNotifyPropertyChanged base class and is used by most
''' setters here to store a value and raise the change notification in one call.
''' </summary>
Public Class FilialModulV2_FilialenViewModel

    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' The steps run in a fixed order: preferences, customer list, own group, branch list, and then
    ''' the write-back handlers. The handlers read EigeneFilialVerbundID and KundenList, so both
    ''' must be set before any list change can happen.
    ''' </summary>
    Public Sub New()

        Dim LieferantAdressen As Belletra.Programmeinstellungen.Schnittstellen.clsLieferantenAuswahl
        ' Each preference is read with its fallback value. If any read throws, the exception is
        ' swallowed. Fields assigned before the failure keep their values, and the rest stay at
        ' their type defaults (Nothing for strings, False for Booleans).
        Try
            _NexusServiceURL = VorgabeStr.GetVorgabewert("FILIALMOD2_NexusHost", "https://nexus.example")
            _NexusUsername = VorgabeStr.GetVorgabewert("FILIALMOD2_NexusUserName", "")
            _NexusPasswort = VorgabeStr.GetVorgabewert("FILIALMOD2_NexusUserPassword", "")
            _IsUsingNexusService = VorgabeBool.GetVorgabewert("FILIALMOD2_UseNexusService", False)
            _SingleServerZentralFilialConnectionString = VorgabeStr.GetVorgabewert("FilialMod2_ZentralFilialeConnectionString", "")
            _IsFilialModulV2Aktiv = VorgabeBool.GetVorgabewert("FILIALMOD2_Aktiv", False)

        Catch ex As Exception

        End Try

        LieferantAdressen = New Belletra.Programmeinstellungen.Schnittstellen.clsLieferantenAuswahl
        ' The addresses of group 1 become the lookup source that the ItemChanged handler searches
        ' by the column Nummer to take over SuchName as the branch name.
        KundenList = LieferantAdressen.GetAdressenByGruppe(1)

        Using FilialverbundTA As New tbl_FilialModul2_FilialverbundTableAdapters.FilialModul2_FilialverbundTableAdapter
            Using Filialtabelle As New tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundDataTable
                FilialverbundTA.Fill(Filialtabelle)
                ' Only the first row of the Filialverbund table counts as the own group, and a
                ' NULL Name is shown as an empty string.
                If Filialtabelle.Count > 0 Then
                    Dim ersterFilialverbundEintrag As tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundRow = Filialtabelle.First
                    _EigeneFilialVerbundID = ersterFilialverbundEintrag.FilialverbundID
                    If ersterFilialverbundEintrag.IsNameNull Then
                        _EigenerFilialverbundName = ""
                    Else
                        _EigenerFilialverbundName = ersterFilialverbundEintrag.Name
                    End If
                Else
                    ' With no stored group, the ID stays 0. The EigeneFilialVerbundID setter
                    ' ignores 0, and UpdateOwnFilialVerbundRow writes nothing while the ID is 0,
                    ' so no group row is created until the user enters a nonzero ID.
                    _EigeneFilialVerbundID = 0
                    _EigenerFilialverbundName = ""
                    _EigeneFilialverbundZentraleID = Nothing
                End If
            End Using
        End Using


        ' Assigning through the property, not the field, raises the change notification so bound
        ' grids pick up the new collection.
        FilialenListe = New FilialModulV2_FilialCollection


        Using FilialenTA As New tbl_FilialModul2_FilialenTableAdapters.FilialModul2_FilialenTableAdapter

            Using Filialentabelle As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable

                FilialenTA.Fill(Filialentabelle)

                ' Each stored row becomes one UI model with the same key and flag values. The Name
                ' column is not copied into the model here.
                For Each tblFilialrow As tbl_FilialModul2_Filialen.FilialModul2_FilialenRow In Filialentabelle

                    Dim neueFilialv2 As New FilialModulV2_FilialenUIModel With
                        {
                        .FilialID = tblFilialrow.FilialID,
                        .FilialverbundAdressID = tblFilialrow.FilialverbundAdressID,
                        .AdressNrIntern = tblFilialrow.AdressNrIntern,
                        .isAdressdatenLieferantenSenden = tblFilialrow.isAdressdatenLieferantenSenden,
                        .isAdressdatenKundenSenden = tblFilialrow.isAdressdatenKundenSenden,
                        .isAdressdatenPersonalSenden = tblFilialrow.isAdressdatenPersonalSenden,
                        .isArtikeldatenSenden = tblFilialrow.isArtikeldatenSenden,
                        .isRechnungskunde = tblFilialrow.isRechnungskunde,
                        .isLieferscheinKunde = tblFilialrow.isLieferscheinkunde,
                        .isEigeneKoerperschaft = tblFilialrow.isEigeneKoerperschaft
                        }
                    FilialenListe.Add(neueFilialv2)
                Next


            End Using

        End Using

        ' Insert handler. Whatever the new item carries, the row gets the current
        ' EigeneFilialVerbundID as its group, and the three customer and body flags are forced to
        ' False. The name is looked up as a customer address. If that lookup fails, a message is
        ' logged and the row is saved without a name. Any other error is swallowed, so the item
        ' can stay in the list without a matching database row.
        AddHandler FilialenListe.ItemAdded,
            Sub(newItem As FilialModulV2_FilialenUIModel)
                Try
                    Using FilialenAdapter As New tbl_FilialModul2_FilialenTableAdapters.FilialModul2_FilialenTableAdapter
                        Using Filialen As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable
                            ' The table is filled first so that NewFilialModul2_FilialenRow builds
                            ' the new row against the loaded schema and contents.
                            FilialenAdapter.Fill(Filialen)
                            Dim newFilialRow As tbl_FilialModul2_Filialen.FilialModul2_FilialenRow = Filialen.NewFilialModul2_FilialenRow
                            newFilialRow.FilialID = newItem.FilialID
                            newFilialRow.FilialverbundAdressID = EigeneFilialVerbundID
                            newFilialRow.AdressNrIntern = newItem.AdressNrIntern
                            newFilialRow.isAdressdatenLieferantenSenden = newItem.isAdressdatenLieferantenSenden
                            newFilialRow.isAdressdatenKundenSenden = newItem.isAdressdatenKundenSenden
                            newFilialRow.isAdressdatenPersonalSenden = newItem.isAdressdatenPersonalSenden
                            newFilialRow.isArtikeldatenSenden = newItem.isArtikeldatenSenden
                            newFilialRow.isLieferscheinkunde = False
                            newFilialRow.isRechnungskunde = False
                            newFilialRow.isEigeneKoerperschaft = False

                            Try
                                Dim nameAdress As New Adressen.Adresse(newItem.AdressNrIntern, Adressen.Allgemein.AdrGruppe.Kunde)
                                If nameAdress.Exists(nameAdress.Nummer, nameAdress.Gruppe) Then
                                    nameAdress.Nachlesen()
                                    newFilialRow.Name = nameAdress.SuchName
                                End If
                            Catch ex As Exception
                                Logging.Info(Logging.LibrasModul.Adressen, $"Name konnte nicht festgestellt werden für Adresse: {newItem.AdressNrIntern}, Gruppe {Adressen.Allgemein.AdrGruppe.Kunde}")
                            End Try

                            ' The row must be added to the table before Update. Only then is its
                            ' state Added, so the adapter sends an INSERT for it.
                            Filialen.AddFilialModul2_FilialenRow(newFilialRow)
                            FilialenAdapter.Update(newFilialRow)
                        End Using
                    End Using

                Catch ex As Exception

                End Try
            End Sub

        ' Delete handler. The stored row is found by group ID plus AdressNrIntern, not by
        ' FilialID, and only the first match is removed. If nothing matches, nothing happens.
        ' There is no Try block here, so a database error reaches whoever removed the item from
        ' the list.
        AddHandler FilialenListe.ItemDeleted,
            Sub(deletedItem As FilialModulV2_FilialenUIModel)
                Using FilialenTableAdapter As New tbl_FilialModul2_FilialenTableAdapters.FilialModul2_FilialenTableAdapter
                    Using FilialenTable As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable
                        FilialenTableAdapter.FillByFilialverbundFilialAdrNr(FilialenTable, deletedItem.FilialverbundAdressID, deletedItem.AdressNrIntern)
                        If FilialenTable.Count > 0 Then
                            Dim deletedFilialeRow As tbl_FilialModul2_Filialen.FilialModul2_FilialenRow = FilialenTable.First
                            ' Delete only marks the row as Deleted. The following Update is what
                            ' sends the DELETE to the database.
                            deletedFilialeRow.Delete()
                            FilialenTableAdapter.Update(deletedFilialeRow)
                        End If
                    End Using
                End Using
            End Sub


        ' Change handler that works as an upsert. It loads the row by FilialID, or creates one if
        ' none exists. It then copies every field from the item and finally writes the changed
        ' column by name. The keys parameter is not read.
        AddHandler FilialenListe.ItemChanged,
            Sub(changedItem As FilialModulV2_FilialenUIModel, keys As PrimaryKeyPropertyCollection, dataField As String, value As Object)

                Using FilTA As New tbl_FilialModul2_FilialenTableAdapters.FilialModul2_FilialenTableAdapter
                    Using FilialeTable As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable
                        FilTA.FillByFilialID(FilialeTable, changedItem.FilialID)
                        Dim changedFilialRow As tbl_FilialModul2_Filialen.FilialModul2_FilialenRow
                        Dim newRow As Boolean = False
                        If FilialeTable.Count > 0 Then
                            changedFilialRow = FilialeTable.First
                        Else
                            changedFilialRow = FilialeTable.NewFilialModul2_FilialenRow
                            newRow = True
                        End If
                        changedFilialRow.FilialID = changedItem.FilialID
                        changedFilialRow.AdressNrIntern = changedItem.AdressNrIntern

                        Try
                            Dim nameAdress As New Adressen.Adresse(changedFilialRow.AdressNrIntern, Adressen.Allgemein.AdrGruppe.Kunde)
                            If nameAdress.Exists(nameAdress.Nummer, nameAdress.Gruppe) Then
                                nameAdress.Nachlesen()
                                changedFilialRow.Name = nameAdress.SuchName
                            End If
                        Catch ex As Exception
                            Logging.Info(Logging.LibrasModul.Adressen, $"Name konnte nicht festgestellt werden für Adresse: {changedFilialRow.AdressNrIntern}, Gruppe {Adressen.Allgemein.AdrGruppe.Kunde}")
                        End Try

                        changedFilialRow.FilialverbundAdressID = changedItem.FilialverbundAdressID
                        ' Null flags get defaults. The four send flags fall back to True, and the
                        ' customer and body flags fall back to False. For example, a Nothing
                        ' isRechnungskunde is stored as False.
                        changedFilialRow.isArtikeldatenSenden = UtilBool.NZ(changedItem.isArtikeldatenSenden, True)
                        changedFilialRow.isAdressdatenLieferantenSenden = UtilBool.NZ(changedItem.isAdressdatenLieferantenSenden, True)
                        changedFilialRow.isAdressdatenKundenSenden = UtilBool.NZ(changedItem.isAdressdatenKundenSenden, True)
                        changedFilialRow.isAdressdatenPersonalSenden = UtilBool.NZ(changedItem.isAdressdatenPersonalSenden, True)
                        changedFilialRow.isRechnungskunde = UtilBool.NZ(changedItem.isRechnungskunde, False)
                        changedFilialRow.isLieferscheinkunde = UtilBool.NZ(changedItem.isLieferscheinKunde, False)
                        changedFilialRow.isEigeneKoerperschaft = UtilBool.NZ(changedItem.isEigeneKoerperschaft, False)
                        ' The changed column is written last, so its value wins over what the item
                        ' copy above put there. dataField must be a column name of the Filialen
                        ' table; an unknown name makes the DataRow indexer throw.
                        changedFilialRow(dataField) = value
                        If newRow Then
                            FilialeTable.AddFilialModul2_FilialenRow(changedFilialRow)
                        End If

                        ' When the address number itself changed, the name is taken again from
                        ' KundenList, replacing the name from the address lookup above. For
                        ' example, AdressNrIntern 4711 matches the KundenList row whose Nummer is
                        ' 4711 and takes its SuchName. With no match, or if the loop throws, the
                        ' earlier name stays.
                        If dataField.Equals("AdressNrIntern") Then
                            Try
                                For Each kundenRow As DataRowView In KundenList
                                    If changedFilialRow.AdressNrIntern = kundenRow.Row("Nummer") Then
                                        changedFilialRow.Name = kundenRow.Row("SuchName")
                                        Exit For
                                    End If
                                Next
                            Catch ex As Exception

                            End Try
                        End If

                        ' The same Update call serves both cases. A row added above is inserted,
                        ' and a loaded row is updated.
                        FilTA.Update(changedFilialRow)

                    End Using
                End Using

            End Sub

    End Sub


#Region "Properties"

    ''' <summary>
    ''' Own group ID. The value 0 means no group is known, and both the setter and
    ''' UpdateOwnFilialVerbundRow treat 0 as "do nothing".
    ''' </summary>
    Private _EigeneFilialVerbundID As Long

    Private _EigenerFilialverbundName As String

    ''' <summary>
    ''' ID of the central branch. When it has no value, UpdateOwnFilialVerbundRow stores 0 as
    ''' HauptfilialeID.
    ''' </summary>
    Private _EigeneFilialverbundZentraleID As Long?

    Private _FilialenListe As FilialModulV2_FilialCollection
    Private _SelectedFilialItem As FilialModulV2_FilialenUIModel

    ''' <summary>
    ''' Holds the DataRowView rows returned by GetAdressenByGruppe. The ItemChanged handler reads
    ''' their Nummer and SuchName columns.
    ''' </summary>
    Private _KundenList As IEnumerable

    Private _CmdAdd As UiDelegateCommand
    Private _CmdRemove As UiDelegateCommand


    Private _IsFilialModulV2Aktiv As Boolean

    Private _IsUsingNexusService As Boolean


    Private _NexusServiceURL As String
    Private _NexusUsername As String
    Private _NexusPasswort As String

    ''' <summary>
    ''' These three fields work together. PasswortSichtbar decides which of the two password
    ''' controls is Visible, and the other one is Hidden.
    ''' </summary>
    Private _PasswortSichtbar As Boolean = False
    Private _PasswordBoxVisible As Visibility = Visibility.Visible
    Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden
    Private _SingleServerZentralFilialConnectionString As String
    Private _FilialenV2Collection As FilialModulV2_FilialCollection

    Private _cmdFilialDatenLaden As UiDelegateCommand


#End Region

#Region "Subroutinen"

    ''' <summary>
    ''' Upsert of the single group row. It reuses the first stored row, or creates one if the table
    ''' is empty, and writes only while EigeneFilialVerbundID is above 0. Errors are swallowed.
    ''' </summary>
    Private Sub UpdateOwnFilialVerbundRow()
        Using FvTA As New tbl_FilialModul2_FilialverbundTableAdapters.FilialModul2_FilialverbundTableAdapter
            Using fvTable As New tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundDataTable
                FvTA.Fill(fvTable)
                Dim RowFilialverbund As tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundRow
                Dim newRowFLV As Boolean = False
                If fvTable.Count > 0 Then
                    RowFilialverbund = fvTable.First
                Else
                    RowFilialverbund = fvTable.NewFilialModul2_FilialverbundRow
                    newRowFLV = True
                End If
                Try
                    If EigeneFilialVerbundID > 0 Then
                        ' On an existing row, this overwrites the stored FilialverbundID with the
                        ' current value, so the first row always carries the ID last set.
                        RowFilialverbund.FilialverbundID = EigeneFilialVerbundID
                        ' An empty or whitespace-only name is stored as NULL rather than as an
                        ' empty string. The constructor maps NULL back to "".
                        If String.IsNullOrWhiteSpace(EigenerFilialverbundName) Then
                            RowFilialverbund.SetNameNull()
                        Else
                            RowFilialverbund.Name = EigenerFilialverbundName
                        End If

                        If EigeneFilialverbundZentraleID.HasValue Then
                            RowFilialverbund.HauptfilialeID = EigeneFilialverbundZentraleID
                        Else
                            RowFilialverbund.HauptfilialeID = 0
                        End If


                        ' Only a newly created row has to be added to the table. A loaded row is
                        ' already part of it and is changed in place.
                        If newRowFLV Then
                            fvTable.AddFilialModul2_FilialverbundRow(RowFilialverbund)
                        End If

                        FvTA.Update(RowFilialverbund)
                    End If
                Catch ex As Exception

                End Try

            End Using
        End Using
    End Sub


#End Region


#Region "Public Command"

    Public ReadOnly Property CmdAdd As ICommand
        Get

            ' In the designer, no command is built and Nothing is returned, so the database is not
            ' queried at design time.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            Else
                ' The command is created once and reused. It computes the next FilialID from the
                ' database maximum, builds an item with all send flags on and the customer flags
                ' off, adds it to FilialenListe and selects it. No database write happens here;
                ' saving is left to the handlers the constructor attached to the list.
                If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(Sub()

                    Dim maxFilialIDAsString As String = Quatero.Basis.Datenbank.SQLConnect.DMax("FilialID", "FilialModul2_Filialen", "1=1")

                    Dim maxFilialID As Integer = 0
                    ' If the maximum cannot be parsed as an integer, the count starts from 0, so
                    ' the first branch gets ID 1. For example, a maximum of "7" gives the new ID
                    ' 8.
                    Try
                        maxFilialID = Integer.Parse(maxFilialIDAsString)
                    Catch ex As Exception

                    End Try
                    maxFilialID += 1

                    Dim filialEintrag As FilialModulV2_FilialenUIModel =
                        New FilialModulV2_FilialenUIModel() With
                             {.FilialID = maxFilialID,
                              .FilialverbundAdressID = EigeneFilialVerbundID,
                              .Name = "",
                              .AdressNrIntern = 0,
                              .isAdressdatenLieferantenSenden = True,
                              .isAdressdatenKundenSenden = True,
                              .isAdressdatenPersonalSenden = True,
                              .isArtikeldatenSenden = True,
                              .isLieferscheinKunde = False,
                              .isRechnungskunde = False,
                              .isEigeneKoerperschaft = False
                             }
                    FilialenListe.Add(filialEintrag)
                    SelectedFilialItem = filialEintrag
                End Sub)

                Return _CmdAdd
            End If

        End Get
    End Property


    Public ReadOnly Property CmdRemove As ICommand
        Get
            ' The parameter is the grid bound to the list. Without a selection only a notice is
            ' shown. With a selection the user must confirm. After the item is removed, the grid
            ' (if one was passed) is committed and refreshed so the deleted row disappears.
            If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                    If SelectedFilialItem Is Nothing Then
                        MsgBox("Sie müssen eine Filiale auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                    End If
                    If SelectedFilialItem IsNot Nothing Then

                        ' The prompt names the branch by its trimmed address number and name.
                        ' UtilString.NZ turns a missing value into displayable text.
                        Dim result As Quatero.Basis.Forms.EvrovanMsgBoxResult = Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll die Filiale (" & Trim(UtilString.NZ(SelectedFilialItem.AdressNrIntern)) & ", " & Trim(UtilString.NZ(SelectedFilialItem.Name)) & ") gelöscht werden?",
                                                                Quatero.Basis.Forms.EvrovanMsgBoxStyle.DialogLoeschen, "Löschen", "Nicht Löschen", "ProgEinstellungen", "TextLöschen", "Text löschen Frage")
                        If result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                            FilialenListe.Remove(SelectedFilialItem)
                            If currentDataGrid IsNot Nothing Then currentDataGrid.CommitAndRefresh()
                        End If
                    End If

                End Sub)
            Return _CmdRemove
        End Get
    End Property

    ''' <summary>
    ''' Every set is saved at once as the preference FILIALMOD2_Aktiv, which the constructor reads
    ''' on the next start.
    ''' </summary>
    Public Property IsFilialModul2Aktiv As Boolean
        Get
            Return _IsFilialModulV2Aktiv
        End Get
        Set(value As Boolean)
            _IsFilialModulV2Aktiv = value
            SetAndNotify(_IsFilialModulV2Aktiv, value, Function() IsFilialModul2Aktiv)
            VorgabeBool.SaveVorgabewert("FILIALMOD2_Aktiv", _IsFilialModulV2Aktiv)
        End Set
    End Property

    ''' <summary>
    ''' Saved at once as FILIALMOD2_UseNexusService, the same key the constructor reads.
    ''' </summary>
    Public Property IsUsingNexusService As Boolean
        Get
            Return _IsUsingNexusService
        End Get
        Set(value As Boolean)
            SetAndNotify(_IsUsingNexusService, value, Function() IsUsingNexusService)
            VorgabeBool.SaveVorgabewert("FILIALMOD2_UseNexusService", _IsUsingNexusService)
        End Set
    End Property


    ''' <summary>
    ''' This setter and the next three notify only when the value really changes, compared with
    ''' Object.Equals so that Nothing is handled. They do not write a preference, so edits last only
    ''' for this view model instance.
    ''' </summary>
    Public Property NexusServiceURL As String
        Get
            Return _NexusServiceURL
        End Get
        Set(value As String)
            If Not Object.Equals(_NexusServiceURL, value) Then
                SetAndNotify(_NexusServiceURL, value, Function() NexusServiceURL)
            End If
        End Set
    End Property

    Public Property NexusUserName As String
        Get
            Return _NexusUsername
        End Get
        Set(value As String)
            If Not Object.Equals(_NexusUsername, value) Then
                SetAndNotify(_NexusUsername, value, Function() NexusUserName)
            End If
        End Set
    End Property

    Public Property NexusPasswort As String
        Get
            Return _NexusPasswort
        End Get
        Set(value As String)
            If Not Object.Equals(_NexusPasswort, value) Then
                SetAndNotify(_NexusPasswort, value, Function() NexusPasswort)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Switching visibility swaps the two password controls. True shows the plain text box and
    ''' hides the password box; False does the opposite.
    ''' </summary>
    Public Property PasswortSichtbar As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set(value As Boolean)
            _PasswortSichtbar = value
            SetAndNotify(_PasswortSichtbar, value, Function() PasswortSichtbar)
            If value Then
                PasswordBoxVisible = Visibility.Hidden
                PasswordTextBoxVisible = Visibility.Visible
            Else
                PasswordBoxVisible = Visibility.Visible
                PasswordTextBoxVisible = Visibility.Hidden
            End If
        End Set
    End Property

    Public Property PasswordBoxVisible As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordBoxVisible = value
            SetAndNotify(_PasswordBoxVisible, value, Function() PasswordBoxVisible)
        End Set
    End Property

    Public Property PasswordTextBoxVisible As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordTextBoxVisible = value
            SetAndNotify(_PasswordTextBoxVisible, value, Function() PasswordTextBoxVisible)
        End Set
    End Property

    Public Property SingleServerZentralFilialConnectionString As String
        Get
            Return _SingleServerZentralFilialConnectionString
        End Get
        Set(value As String)

            If Not Object.Equals(_SingleServerZentralFilialConnectionString, value) Then
                SetAndNotify(_SingleServerZentralFilialConnectionString, value, Function() SingleServerZentralFilialConnectionString)
            End If
        End Set
    End Property

    Public Property FilialenV2Collection As FilialModulV2_FilialCollection
        Get
            Return _FilialenV2Collection
        End Get
        Set(value As FilialModulV2_FilialCollection)
            If _FilialenV2Collection Is value Then
                Return
            Else
                SetAndNotify(_FilialenV2Collection, value, Function() FilialenV2Collection)
            End If
        End Set
    End Property

#End Region

#Region "CommandBinding"

    ''' <summary>
    ''' The command is created lazily on first read. A value assigned through the setter replaces it
    ''' without any notification.
    ''' </summary>
    Public Property cmdFilialDatenLaden As UiDelegateCommand
        Get
            If _cmdFilialDatenLaden Is Nothing Then _cmdFilialDatenLaden = New UiDelegateCommand(Sub() doLoadFilialdatenLaden())
            Return _cmdFilialDatenLaden
        End Get
        Set(value As UiDelegateCommand)
            _cmdFilialDatenLaden = value
        End Set
    End Property

    ''' <summary>
    ''' Imports branches from the central database. The connection string comes from the stored
    ''' preference, not from the SingleServerZentralFilialConnectionString property, so it must be
    ''' saved first. If the preference IsUsingNexusService is true, the method throws
    ''' NotImplementedException instead.
    ''' </summary>
    Private Sub doLoadFilialdatenLaden()

        If VorgabeBool.GetVorgabewert("IsUsingNexusService") Then
            Throw New NotImplementedException("Adressen laden von Zentralserver noch nicht implementiert.")
        Else
            Dim connString As String = VorgabeStr.GetVorgabewert("FilialMod2_ZentralFilialeConnectionString", "")
            If String.IsNullOrWhiteSpace(connString) Then
                EvrovanWpfMsgBox.ShowSimple("Kein Connectionstring angegeben.", "Fehlender Connectionstring", "OK")
                Return
            End If

            ' Doubled separators are collapsed. For example, a stored "Server=a\\b" becomes
            ' "Server=a\b" before the connection is built.
            connString = connString.Replace("//", "/").Replace("\\", "\")

            Dim singleserverFilialconnection As New SqlConnection(connString.Replace("//", "/"))

            Dim selectStr As String
            ' Reads every branch row of the remote table. The condition 1=1 leaves it unfiltered.
            selectStr = "SELECT FilialID , Name , AdressNrIntern , FilialverbundAdressID, isArtikeldatenSenden, isAdressdatenLieferantenSenden , isAdressdatenKundenSenden , isAdressdatenPersonalSenden, isRechnungskunde , isLieferscheinkunde , isEigeneKoerperschaft " &
                      " FROM FilialModul2_Filialen WHERE 1=1 "
            Try
                singleserverFilialconnection.Open()
                Dim MyCommand As SqlCommand = singleserverFilialconnection.CreateCommand()
                MyCommand.CommandText = selectStr


                Dim da As New SqlDataAdapter
                da.SelectCommand = MyCommand
                Dim ds As New DataSet
                da.Fill(ds)
                Dim FilialenDatenTable As DataTable = ds.Tables(0)
                If FilialenDatenTable.Rows.Count > 0 Then
                    'es sind Daten gefunden, die übernommen werden können
                    Dim FilialA As New tbl_FilialModul2_FilialenTableAdapters.FilialModul2_FilialenTableAdapter
                    Dim filialDT As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable
                    FilialA.Fill(filialDT)

                    ' Rows are merged by FilialID. A branch already in the list gets all its
                    ' fields overwritten in place, and an unknown ID is added as a new list item.
                    ' The remote Name column is not copied in either case.
                    For Each rowDatenQuelle As DataRow In FilialenDatenTable.Rows
                        Dim FF As FilialModulV2_FilialenUIModel = Nothing
                        For Each item As FilialModulV2_FilialenUIModel In FilialenListe
                            If item.FilialID = rowDatenQuelle("FilialID") Then
                                'vorhandene Filiale bearbeiten
                                FF = item
                                FF.AdressNrIntern = rowDatenQuelle("AdressNrIntern")
                                FF.FilialverbundAdressID = rowDatenQuelle("FilialverbundAdressID")
                                FF.isArtikeldatenSenden = rowDatenQuelle("isArtikeldatenSenden")
                                FF.isAdressdatenLieferantenSenden = rowDatenQuelle("isAdressdatenLieferantenSenden")
                                FF.isAdressdatenKundenSenden = rowDatenQuelle("isAdressdatenKundenSenden")
                                FF.isAdressdatenPersonalSenden = rowDatenQuelle("isAdressdatenPersonalSenden")
                                FF.isRechnungskunde = rowDatenQuelle("isRechnungskunde")
                                FF.isLieferscheinKunde = rowDatenQuelle("isLieferscheinKunde")
                                FF.isEigeneKoerperschaft = rowDatenQuelle("isEigeneKoerperschaft")
                                Exit For
                            End If
                        Next

                        If FF Is Nothing Then
                            'Neue Filiale übernehmen
                            FF = New FilialModulV2_FilialenUIModel
                            FF.FilialID = rowDatenQuelle("FilialID")
                            FF.AdressNrIntern = rowDatenQuelle("AdressNrIntern")
                            FF.FilialverbundAdressID = rowDatenQuelle("FilialverbundAdressID")
                            FF.isArtikeldatenSenden = rowDatenQuelle("isArtikeldatenSenden")
                            FF.isAdressdatenLieferantenSenden = rowDatenQuelle("isAdressdatenLieferantenSenden")
                            FF.isAdressdatenKundenSenden = rowDatenQuelle("isAdressdatenKundenSenden")
                            FF.isAdressdatenPersonalSenden = rowDatenQuelle("isAdressdatenPersonalSenden")
                            FF.isRechnungskunde = rowDatenQuelle("isRechnungskunde")
                            FF.isLieferscheinKunde = rowDatenQuelle("isLieferscheinKunde")
                            FF.isEigeneKoerperschaft = rowDatenQuelle("isEigeneKoerperschaft")
                            FilialenListe.Add(FF)
                        End If

                    Next

                Else
                    ' An empty remote table is reported, and the local list stays as it was.
                    EvrovanWpfMsgBox.ShowSimple("Keine Daten zur Übernahme gefunden.", "Filialdaten übernehmen", "OK")

                End If


            Catch ex As Exception

                ' Any failure, from opening the connection to the merge, is logged with the
                ' exception and shown as one generic message. Rows merged before the failure stay
                ' in the list.
                Logging.Alert(Logging.LibrasModul.Filialmodul, "Probleme bei Datenübernahme von Filialdaten", ex)
                EvrovanWpfMsgBox.ShowSimple($"Ausnahme bei Verbindung zur externen Datenbank.{vbCrLf}Es konnten keine Daten übernommen werden.{vbCrLf}Details im Prorammlog.", "Filialdaten übernehmen", "OK")

            End Try

        End If

    End Sub


#End Region

#Region "Bindungsvariablen"

    Public Property EigeneFilialVerbundID As Long
        Get
            Return _EigeneFilialVerbundID
        End Get
        Set(value As Long)
            ' Zero and unchanged values are ignored, and this setter raises no change
            ' notification. The field is set before UpdateOwnFilialVerbundRow runs because that
            ' method reads the property. After the group row is written, every list entry is given
            ' the new ID.
            If value = 0 OrElse value = _EigeneFilialVerbundID Then
                Return
            End If
            _EigeneFilialVerbundID = value
            UpdateOwnFilialVerbundRow()
            UpdateAllFilialenVerbundIds()
        End Set
    End Property

    Public Property EigenerFilialverbundName As String
        Get
            Return _EigenerFilialverbundName
        End Get
        Set(value As String)
            ' A real change rewrites the group row at once. Because UpdateOwnFilialVerbundRow
            ' checks the ID, the name only reaches the database while a group ID above 0 is set.
            If Not Object.Equals(_EigenerFilialverbundName, value) Then
                _EigenerFilialverbundName = value
                UpdateOwnFilialVerbundRow()
            End If
        End Set
    End Property

    Public Property EigeneFilialverbundZentraleID As Long?
        Get
            Return _EigeneFilialverbundZentraleID
        End Get
        Set(value As Long?)
            If Not Object.Equals(_EigeneFilialverbundZentraleID, value) Then
            End If
        End Set
    End Property

    Public Property FilialenListe As FilialModulV2_FilialCollection
        Get
            Return _FilialenListe
        End Get
        Set(value As FilialModulV2_FilialCollection)
            ' Assigning the same collection instance again is ignored, so no notification is
            ' raised. A different instance is announced through SetAndNotify.
            If _FilialenListe Is value Then Return
            SetAndNotify(_FilialenListe, value, Function() FilialenListe)
        End Set
    End Property

    Public Property SelectedFilialItem As FilialModulV2_FilialenUIModel
        Get
            Return _SelectedFilialItem
        End Get
        Set(value As FilialModulV2_FilialenUIModel)
            If _SelectedFilialItem Is value Then Return
            SetAndNotify(_SelectedFilialItem, value, Function() SelectedFilialItem)
        End Set
    End Property

    Public Property KundenList As IEnumerable
        Get
            Return _KundenList
        End Get
        Set
            ' Compared by reference, so assigning the same list object again does not raise a
            ' notification.
            If _KundenList Is Value Then Return
            SetAndNotify(_KundenList, Value, Function() KundenList)
        End Set
    End Property
#End Region

#Region "Funktionen"

    ''' <summary>
    ''' Gives every branch in the list the current own group ID. It is called after the group row
    ''' has been written, so the entries and the group row carry the same ID.
    ''' </summary>
    Private Sub UpdateAllFilialenVerbundIds()

        For Each FilialEintrag As FilialModulV2_FilialenUIModel In FilialenListe
            FilialEintrag.FilialverbundAdressID = EigeneFilialVerbundID
        Next

    End Sub

#End Region

End Class
