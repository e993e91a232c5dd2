' Abstract base for data objects that tracks unsaved changes: every property-change notification
' marks the object dirty unless the caller passes False. Changes to the Dirty and NeuerDatensatz
' flags notify without re-marking. The row constructor runs the parameterless constructor before
' loading the row. NotifyPropertiesChanged uses reflection to raise notifications for a group of
' properties without dirtying the object.
Option Compare Text

Public MustInherit Class clsBaseDatenhandling
    Inherits Quatero.Basis.Datentypen.clsBaseDatenhandling


    Public Shared ProgrammMDE As String = ""

    Private blnPropertyChangedEventAusloesen As Boolean = True

    Public Property PropertyChangedEventAusloesen() As Boolean
        Get
            Return blnPropertyChangedEventAusloesen
        End Get
        Set(value As Boolean)
            blnPropertyChangedEventAusloesen = value
        End Set
    End Property



    ''' <summary>
    ''' The one-argument form always marks the object dirty, except for the name Dirty.
    ''' </summary>
    Overrides Sub PropertyChanged(Name As String)
        Me.PropertyChanged(Name, True)
    End Sub

    Overridable Overloads Sub PropertyChanged(Name As String, SetDirty As Boolean)

        ' Under Option Compare Text this match ignores case, so "dirty" is excluded too.
        If SetDirty AndAlso Name <> "Dirty" Then
            Me.Dirty = True
        End If


    End Sub

    Private blnNeuerDatensatz As Boolean = False
    Overridable Property NeuerDatensatz() As Boolean
        Get
            Return blnNeuerDatensatz
        End Get
        Set(ByVal Value As Boolean)
            blnNeuerDatensatz = Value
            PropertyChanged("NeuerDatensatz", False)
        End Set
    End Property

    Private blnDirty As Boolean
    Property Dirty() As Boolean
        Get
            Return blnDirty
        End Get
        Set(ByVal value As Boolean)
            ' Assigning the current value again raises no notification.
            If blnDirty <> value Then
                blnDirty = value
                PropertyChanged("Dirty", False)
            End If

        End Set
    End Property

    Sub New(Row As System.Data.DataRow)
        Me.New()
        Me.ReadFromDataRow(Row)
    End Sub


    Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' für alle Properties, deren Name mit [StartMit] beginnt
    ''' (bei leerem [StartMit] für alle), wird ein PropertyChanged ausgelöst
    ''' </summary>
    Sub NotifyPropertiesChanged(StartMit As String)
        Dim t As Type = Me.GetType
        Dim l As System.Reflection.PropertyInfo() = t.GetProperties()
        For Each p As System.Reflection.PropertyInfo In l
            ' InStr returning 1 means the name starts with the prefix, ignoring case; for example,
            ' "Neu" matches NeuerDatensatz. Passing False keeps the object clean.
            If StartMit = "" OrElse InStr(p.Name, StartMit, CompareMethod.Text) = 1 Then
                PropertyChanged(p.Name, False)
            End If
        Next
    End Sub

End Class
