' Describes one named option for copying positions: an integer ID, a label and a flag set of type
' TypPositionKopieroptionen held in a single field. Each Boolean property views one part of that
' field, so bound controls can toggle individual parts of the copy behaviour while Kopieroption
' still returns the combined value. Setters raise INotifyPropertyChanged through the
' PropertyChanged method. IsDefaultOption asks the owning clsPositionKopieroptionen which entry is
' the current default, so it can be True only while the option is linked to its collection.
Imports System.ComponentModel
Imports Quatero.ProjektRegieauftrag.Basis

Public Class clsPositionKopieroption
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Equals is not overridden in this class, so it compares references. Only the very instance
    ''' returned by DefaultKopieroption counts, not another object with the same ID. Without a
    ''' parent the result is False.
    ''' </summary>
    Public Property IsDefaultOption As Boolean
        Get
            If ParentCollection IsNot Nothing Then
                Return ParentCollection.DefaultKopieroption.Equals(Me)
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Back-reference to the owning collection. It is set by the four-argument constructor or by
    ''' this property.
    ''' </summary>
    Private objParentCol As clsPositionKopieroptionen
    Public Property ParentCollection As clsPositionKopieroptionen
        Get
            Return objParentCol
        End Get
        Set(ByVal value As clsPositionKopieroptionen)
            objParentCol = value
            PropertyChanged("ParentCollection")
        End Set
    End Property

    Private intID As Integer
    Public Property ID As Integer
        Get
            Return intID
        End Get
        Set(ByVal value As Integer)
            intID = value
            PropertyChanged("ID")
        End Set
    End Property

    Private strBezeichnung As String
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
    ''' Starting flag set for instances made with the parameterless constructor. The other
    ''' constructor overwrites it.
    ''' </summary>
    Private intKopieroption As ProjektRegieGlobals.TypPositionKopieroptionen = CType(3051, ProjektRegieGlobals.TypPositionKopieroptionen)
    Public Property Kopieroption As ProjektRegieGlobals.TypPositionKopieroptionen
        Get
            Return intKopieroption
        End Get
        Set(ByVal value As ProjektRegieGlobals.TypPositionKopieroptionen)
            ' Replaces the whole set at once. Only the Kopieroption notice is raised, even though
            ' any of the Boolean views below may change.
            intKopieroption = value
            PropertyChanged("Kopieroption")
        End Set
    End Property

    Public Property ZuschlagGruppeKopieren As Boolean
        Get
            ' The bitwise And is non-zero exactly when the bit is set, and CBool maps any non-zero
            ' value to True.
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                ' Subtraction clears the bit only when it is set, and this check keeps a missing
                ' bit from being subtracted. For example, with a flag worth 8, 13 minus 8 gives 5
                ' and clears it, but 5 minus 8 would give -3 and change unrelated bits.
                If ZuschlagGruppeKopieren Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.ZuGrKopieren
                End If
            End If
            ' Only this property's name is raised, not Kopieroption, so a view bound to the
            ' combined value is not told of the change.
            PropertyChanged("ZuschlagGruppeKopieren")
        End Set
    End Property

    ''' <summary>
    ''' Same test, set and clear pattern as ZuschlagGruppeKopieren, applied to the
    ''' MultiVonQuelleKopieren member of the enum.
    ''' </summary>
    Public Property MultiVonQuelleKopieren As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If MultiVonQuelleKopieren Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.MultiVonQuelleKopieren
                End If
            End If
            PropertyChanged("MultiVonQuelleKopieren")
        End Set
    End Property

    ''' <summary>
    ''' This and each following Boolean property repeat the pattern for their own enum member and
    ''' raise only their own name.
    ''' </summary>
    Public Property PreisProLohnminKopieren As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If PreisProLohnminKopieren Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminKopieren
                End If
            End If
            PropertyChanged("PreisProLohnminKopieren")
        End Set
    End Property
    Public Property PreisProLohnminVonZielUebernehmen As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If PreisProLohnminVonZielUebernehmen Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.PreisProLohnminVonZielUebernehmen
                End If
            End If
            PropertyChanged("PreisProLohnminVonZielUebernehmen")
        End Set
    End Property


    Public Property KurztextUebernehmen As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If KurztextUebernehmen Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen
                End If
            End If
            PropertyChanged("KurztextUebernehmen")
        End Set
    End Property

    Public Property LangtextUebernehmen As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If LangtextUebernehmen Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.LangtextUebernehmen
                End If
            End If
            PropertyChanged("LangtextUebernehmen")
        End Set
    End Property
    Public Property MaterialUebernehmen As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If MaterialUebernehmen Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.MaterialUebernehmen
                End If
            End If
            PropertyChanged("MaterialUebernehmen")
        End Set
    End Property
    Public Property LohnUebernehmen As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If LohnUebernehmen Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.LohnUebernehmen
                End If
            End If
            PropertyChanged("LohnUebernehmen")
        End Set
    End Property

    Public Property DateilinksKopieren As Boolean
        Get
            Return CBool(intKopieroption And ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                intKopieroption = CType(intKopieroption Or ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren, ProjektRegieGlobals.TypPositionKopieroptionen)
            Else
                If DateilinksKopieren Then
                    intKopieroption -= ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren
                End If
            End If
            PropertyChanged("DateilinksKopieren")
        End Set
    End Property

    ''' <summary>
    ''' Declared Private and tied to the interface event, so listeners attach through
    ''' INotifyPropertyChanged. The different name lets the helper method below be called
    ''' PropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal Name As String)
        ' RaiseEvent does nothing when no handler is attached, so setters work before any binding
        ' exists.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Fields are assigned directly, so construction raises no change notices. Parent is declared
    ''' as a plain ObservableCollection but stored in a clsPositionKopieroptionen field, so the
    ''' caller has to pass that subclass.
    ''' </summary>
    Public Sub New(ByVal Parent As ObjectModel.ObservableCollection(Of clsPositionKopieroption), ByVal ID As Integer, ByVal AKopieroption As ProjektRegieGlobals.TypPositionKopieroptionen, ByVal ABezeichnung As String)
        intID = ID
        intKopieroption = AKopieroption
        strBezeichnung = ABezeichnung
        objParentCol = Parent
    End Sub

    ''' <summary>
    ''' Leaves ID 0, no label, no parent and the starting flag set. IsDefaultOption stays False
    ''' until ParentCollection is assigned.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
