' Holds the selectable copy modes for copying positions. Each clsPositionKopieroption keeps an ID,
' a display text and a flag value of type TypPositionKopieroptionen, and exposes each flag as its
' own bindable Boolean property. clsPositionKopieroptionen is an ObservableCollection that fills
' itself with three fixed modes under IDs 0 to 2 when it is constructed, and it links each entry
' back to itself. The stored preference under the save prefix plus "PosCopyMode" decides which
' entry counts as the default, and each option asks its parent collection whether it is that
' entry. Setters announce their changes through INotifyPropertyChanged so that bound views
' refresh.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class clsPositionKopieroption
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Back reference that the collection supplies when it creates the entry. It stays Nothing for
    ''' entries made with the parameterless constructor.
    ''' </summary>
    Private objParentCol As clsPositionKopieroptionen
    Private intID As Integer
    Private strBezeichnung As String
    ''' <summary>
    ''' Bit field of copy flags; the Boolean properties below read and change single bits of this
    ''' value. It holds AllesKopieren until a constructor or setter replaces it.
    ''' </summary>
    Private intKopieroption As ProjektRegieGlobals.TypPositionKopieroptionen = ProjektRegieGlobals.TypPositionKopieroptionen.AllesKopieren

    ''' <summary>
    ''' Private event that implements INotifyPropertyChanged.PropertyChanged. Outside code
    ''' subscribes through the interface, and the PropertyChanged method below is the only place
    ''' that raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Computed on every read by comparing against the collection's current default entry, so it
    ''' follows changes to the stored preference. The setter discards its value, so writing this
    ''' property has no effect.
    ''' </summary>
    Public Property IsDefaultOption As Boolean
        Get
            If ParentCollection IsNot Nothing Then
                ' Equals is not overridden in clsPositionKopieroption, so this is a reference
                ' comparison against the entry object that the collection returns.
                Return ParentCollection.DefaultKopieroption.Equals(Me)
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            'NIX
        End Set
    End Property

    ''' <summary>
    ''' Raises the interface event with the given name. Setters pass their own property name as a
    ''' string literal, so renaming a property means changing the matching string too.
    ''' </summary>
    Public Overloads Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Parentcollection, die die Einträge/Optionen verwaltet.
    ''' </summary>
    Public Property ParentCollection As clsPositionKopieroptionen
        Get
            Return objParentCol
        End Get
        Set(ByVal value As clsPositionKopieroptionen)
            objParentCol = value
            PropertyChanged("ParentCollection")
        End Set
    End Property

    Public Property ID As Integer
        Get
            Return intID
        End Get
        Set(ByVal value As Integer)
            intID = value
            PropertyChanged("ID")
        End Set
    End Property

    ''' <summary>
    ''' Bezeichnung zur Anzeige in der GUI
    ''' </summary>
    Public Property Bezeichnung As String
        Get
            Return strBezeichnung
        End Get
        Set(ByVal value As String)
            strBezeichnung = value
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    ''' <summary>
    ''' Kopierflags für die einzelnen Felder.
    ''' </summary>
    Public Property Kopieroption As ProjektRegieGlobals.TypPositionKopieroptionen
        Get
            Return intKopieroption
        End Get
        Set(ByVal value As ProjektRegieGlobals.TypPositionKopieroptionen)
            intKopieroption = value
            PropertyChanged("Kopieroption")
        End Set
    End Property


    Public Property ZuschlagGruppeKopieren As Boolean
        Get
            ' A flag counts as set only when all of its bits are present. Masking with And and
            ' comparing the result to the flag itself gives True even when other flags are set
            ' alongside it.
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren) = ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren
            Else
                ' Subtraction clears the bit correctly only because this check guarantees the bit
                ' is set. Subtracting an absent flag would borrow from the other bits and change
                ' the whole value. Clearing a flag that is already clear therefore changes nothing
                ' except that the notification is still raised.
                If ZuschlagGruppeKopieren = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren
                End If
            End If
            ' Only this property's name is announced, so bindings on Kopieroption receive no
            ' notification even though they read the same underlying value.
            PropertyChanged("ZuschlagGruppeKopieren")
        End Set
    End Property


    Public Property MultiVonQuelleKopieren As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren) = ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren
            Else
                If MultiVonQuelleKopieren = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren
                End If
            End If
            PropertyChanged("MultiVonQuelleKopieren")
        End Set
    End Property


    ''' <summary>
    ''' PreisProLohnminKopieren and PreisProLohnminVonZielUebernehmen are separate bits. Nothing in
    ''' this class prevents both from being set at once, though none of the three presets in
    ''' clsPositionKopieroptionen sets both.
    ''' </summary>
    Public Property PreisProLohnminKopieren As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren) = ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren
            Else
                If PreisProLohnminKopieren = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren
                End If
            End If
            PropertyChanged("PreisProLohnminKopieren")
        End Set
    End Property


    Public Property PreisProLohnminVonZielUebernehmen As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen
            Else
                If PreisProLohnminVonZielUebernehmen = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen
                End If
            End If
            PropertyChanged("PreisProLohnminVonZielUebernehmen")
        End Set
    End Property

    Public Property KurztextUebernehmen As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen
            Else
                If KurztextUebernehmen = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen
                End If
            End If
            PropertyChanged("KurztextUebernehmen")
        End Set
    End Property


    Public Property LangtextUebernehmen As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen
            Else
                If LangtextUebernehmen = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen
                End If
            End If
            PropertyChanged("LangtextUebernehmen")
        End Set
    End Property

    Public Property MaterialUebernehmen As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen
            Else
                If MaterialUebernehmen = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen
                End If
            End If
            PropertyChanged("MaterialUebernehmen")
        End Set
    End Property

    Public Property LohnUebernehmen As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen) = ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen
            Else
                If LohnUebernehmen = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen
                End If
            End If
            PropertyChanged("LohnUebernehmen")
        End Set
    End Property

    ''' <summary>
    ''' Follows the same set and clear pattern as the flags above. The getter reads the bit directly
    ''' from intKopieroption, so assigning Kopieroption changes what this returns without raising
    ''' this property's notification.
    ''' </summary>
    Public Property DateilinksKopieren As Boolean
        Get
            Return (intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren) = ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren
        End Get
        Set(value As Boolean)
            If value = True Then
                intKopieroption = intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren
            Else
                If DateilinksKopieren = True Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren
                End If
            End If
            PropertyChanged("DateilinksKopieren")
        End Set
    End Property

    ''' <summary>
    ''' Parent-Collection festlegen.
    ''' </summary>
    ''' <param name="Parent">Observable Collection</param>
    ''' <param name="ID">ID</param>
    ''' <param name="AKopieroption">Kopieroption</param>
    ''' <param name="ABezeichnung">Bezeichnung</param>
    Public Sub New(Parent As ObservableCollection(Of clsPositionKopieroption), ID As Integer, AKopieroption As ProjektRegieGlobals.TypPositionKopieroptionen, ABezeichnung As String)
        ' Fields are written directly rather than through the properties, so no PropertyChanged
        ' events fire during construction.
        intID = ID
        intKopieroption = AKopieroption
        strBezeichnung = ABezeichnung
        ' The collection passes itself in here, and this link is what ParentCollection and
        ' IsDefaultOption rely on.
        objParentCol = Parent
    End Sub


    ''' <summary>
    ''' Default-Konstruktor, für den Fall, dass die clsPositionsKopieroption ein Trägerobjekt mit vom Parent vorgegebenen Kopieroptionen ist.
    ''' </summary>
    Public Sub New()

    End Sub

End Class


''' <summary>
''' Collection of the preset copy modes. Entries are added only in the constructor, and their IDs 0,
''' 1 and 2 equal their positions in the list.
''' </summary>
Public Class clsPositionKopieroptionen
    Inherits ObservableCollection(Of clsPositionKopieroption)

    ''' <summary>
    ''' The only constructor overwrites this field, so the initial value never reaches a preference
    ''' lookup.
    ''' </summary>
    Private strSavePrefix As String = "AUFTR_"

    ''' <summary>
    ''' Die für das System, das jeweilige Projekt, den jeweiligen User aktuell als Vorgabe geltende Kopierpoption.
    ''' </summary>
    Public ReadOnly Property DefaultKopieroption As clsPositionKopieroption
        Get
            Dim K As Integer

            ' Reads the stored preference on every access, with no caching. With prefix AUFTR_ the
            ' key is AUFTR_PosCopyMode, and the fallback of 0 when nothing is stored selects the
            ' first preset.
            K = VorgabeInt.GetVorgabewert(strSavePrefix & "PosCopyMode", 0)              'Kopieroption aus gültiger Vorgabe
            ' Matches by ID, not by list index. A stored value with no matching entry, such as 5,
            ' lets the loop finish, and the property then returns Nothing.
            For Each PKOpt As clsPositionKopieroption In Me
                If PKOpt.ID = K Then
                    Return PKOpt
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Objekt mit den Vorgaben der verschiedenen auszuführenden Kopieroptionen füllen.
    ''' </summary>
    ''' <param name="ASavePrefix">Präfix zur Unterscheidung z.B. AUFTR_ oder WP_</param>
    Public Sub New(ASavePrefix As String)
        strSavePrefix = ASavePrefix
        ' ID 0 sets MultiVonQuelleKopieren and PreisProLohnminKopieren but not ZuGrKopieren. All
        ' three presets share the Kurztext, Langtext, Material, Lohn and Dateilinks flags, plus
        ' the raw value 2048, which is combined in unchanged.
        Me.Add(New clsPositionKopieroption(Me, 0, ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen _
                                                  Or CType(2048, ProjektRegieGlobals.TypPositionKopieroptionen), "ZuGr. entfernen, Multi+PreisProMin aus Quellauftrag"))

        ' ID 1 differs from ID 0 by having ZuGrKopieren instead of MultiVonQuelleKopieren, while
        ' PreisProLohnminKopieren stays set.
        Me.Add(New clsPositionKopieroption(Me, 1, ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen _
                                                  Or CType(2048, ProjektRegieGlobals.TypPositionKopieroptionen), "ZuGr. übernehmen, Multi aus Zielauftrag"))
        ' ID 2 keeps ZuGrKopieren but replaces PreisProLohnminKopieren with
        ' PreisProLohnminVonZielUebernehmen.
        Me.Add(New clsPositionKopieroption(Me, 2, ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren _
                                                  Or ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen _
                                                  Or CType(2048, ProjektRegieGlobals.TypPositionKopieroptionen), "ZuGr. übernehmen, Multi+PreisProMin aus Zielauftrag"))
    End Sub

End Class
