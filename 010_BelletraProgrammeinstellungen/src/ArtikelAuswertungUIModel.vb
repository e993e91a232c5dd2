' A row model for article evaluation definitions, with each property mapped to a data field
' through the EvrovanUIModel attributes and written through SetAndNotify. The Typ and isGutschein
' setters check sibling rows in the owning collection, reached through ParentList. They refuse a
' conflicting change by showing a message and queuing a dispatcher call that passes the unchanged
' field back through SetAndNotify. Matchcode carries no attribute, so it is not tied to a data
' field.
Imports System.Windows
Imports Quatero.Basis.WPF

Public Class ArtikelAuswertungUIModel

    Inherits EvrovanUIModelBase

    Private _ID As Integer
    Private _ArtikelID As Integer
    Private _Typ As String
    Private _KontoNummer As String
    Private _isGutschein As Boolean
    Public _Matchcode As String
    Private _isAutomatikKonto As Boolean
    Private _isAufladenMöglich As Boolean
    Private _VollständigEinlösen As Boolean
    Private _GutscheinAnbieter As Byte

    ''' <summary>
    ''' This cast depends on the row having been added to an ArtikelAuswertungUIModelCollection,
    ''' because the Typ and isGutschein setters read Count from it.
    ''' </summary>
    Public ReadOnly Property ParentList As ArtikelAuswertungUIModelCollection
        Get
            Return CType(Me.EvrovanUIModelList, ArtikelAuswertungUIModelCollection)
        End Get
    End Property

    <EvrovanUIModel(DataField:="GutscheinAnbieter", NullAllowed:=False)>
    Public Property GutscheinAnbieter As Byte
        Get
            Return _GutscheinAnbieter
        End Get
        Set(value As Byte)
            SetAndNotify(_GutscheinAnbieter, value, Function() GutscheinAnbieter)
        End Set
    End Property

    <EvrovanUIModel(datafield:="VollständigEinlösen")>
    Public Property VollständigEinlösen As Boolean
        Get
            Return _VollständigEinlösen
        End Get
        Set(value As Boolean)
            SetAndNotify(_VollständigEinlösen, value, Function() VollständigEinlösen)
        End Set
    End Property

    <EvrovanUIModel(DataField:="AufladenMöglich")>
    Public Property AufladenMöglich As Boolean
        Get
            Return _isAufladenMöglich
        End Get
        Set(value As Boolean)
            SetAndNotify(_isAufladenMöglich, value, Function() AufladenMöglich)
        End Set
    End Property

    <EvrovanUIModel(datafield:="Automatik_Konto")>
    Public Property Automatik_Konto As Boolean
        Get
            Return _isAutomatikKonto
        End Get
        Set(value As Boolean)
            SetAndNotify(_isAutomatikKonto, value, Function() Automatik_Konto)
        End Set
    End Property

    <EvrovanUIModel(datafield:="ID", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            SetAndNotify(_ID, value, Function() ID)
        End Set
    End Property

    <EvrovanUIModel(DataField:="ArtikelID", NullAllowed:=False)>
    Public Property ArtikelID() As Integer
        Get
            Return _ArtikelID
        End Get
        Set(ByVal value As Integer)
            SetAndNotify(_ArtikelID, value, Function() ArtikelID)
        End Set
    End Property

    <EvrovanUIModel(DataField:="Typ", MaxStringLength:=40)>
    Public Property Typ As String
        Get
            Return _Typ
        End Get
        Set(value As String)
            ' An expression such as "Def.ID = ID = False" parses as "(Def.ID = ID) = False". The
            ' loop therefore looks for another row of the same article that already has the
            ' requested Typ. For example, take row 1 (article 5, Typ "0") and row 2 (article 5,
            ' Typ "1"): changing row 1 to "1" finds row 2, and the change is refused.
            If Object.Equals(_Typ, value) = False Then
                If Me.ParentList.Count > 0 Then
                    For Each Def As ArtikelAuswertungUIModel In Me.ParentList
                        If Def.ID = ID = False AndAlso Def.ArtikelID = ArtikelID = True AndAlso Def.Typ = value = True Then
                            EvrovanWpfMsgBox.ShowSimple("Sie können den Typ nicht ändern, da der Zieltyp für diesen Artikel bereits vorhanden ist", "", "OK")
                            ' The deferred call passes the current field back in, so the stored
                            ' Typ stays as it was. Because it is queued on the dispatcher, it runs
                            ' after this setter has returned.
                            Application.Current.Dispatcher.BeginInvoke(Sub() SetAndNotify(_Typ, _Typ, Function() Typ))
                            Exit Property
                        End If
                    Next
                End If
                ' The new Typ is stored only when no sibling row of the same article already uses
                ' it.
                SetAndNotify(_Typ, value, Function() Typ)
            End If
        End Set
    End Property

    <EvrovanUIModel(DataField:="KontoNummer", MaxStringLength:=40)>
    Public Property KontoNummer As String
        Get
            Return _KontoNummer
        End Get
        Set(value As String)
            SetAndNotify(_KontoNummer, value, Function() KontoNummer)
        End Set
    End Property

    <EvrovanUIModel(datafield:="Gutschein")>
    Public Property isGutschein As Boolean
        Get
            Return _isGutschein
        End Get
        Set(value As Boolean)
            If Object.Equals(_isGutschein, value) = False Then
                If value Then
                    ' Typ is a string here, so the comparisons with 1 and 0 convert it to a
                    ' number. Typ 1 allows the voucher flag only if no other row of the same
                    ' article is already a voucher. Typ 0 never allows it. Any other Typ, and any
                    ' change back to False, passes unchecked.
                    If Typ = 1 AndAlso value = True Then
                        If Me.ParentList.Count > 0 Then
                            For Each auswahl As ArtikelAuswertungUIModel In Me.ParentList
                                If auswahl.ID = ID = False AndAlso auswahl.isGutschein = True AndAlso auswahl.ArtikelID = ArtikelID = True Then
                                    EvrovanWpfMsgBox.ShowSimple("Sie können diesen Artikel nicht als Gutschein definieren, weil der selbe Artikel bereits als Einnahme definiert ist.", "", "OK")
                                    ' As in the Typ setter, the queued call re-sends the unchanged
                                    ' flag and leaves the field untouched.
                                    Application.Current.Dispatcher.BeginInvoke(Sub() SetAndNotify(_isGutschein, _isGutschein, Function() isGutschein))
                                    Exit Property
                                End If
                            Next
                        End If
                    ElseIf Typ = 0 And value = True Then
                        EvrovanWpfMsgBox.ShowSimple("Einnahmen können nicht als Gutschein verwendet werden.", "", "OK")
                        Application.Current.Dispatcher.BeginInvoke(Sub() SetAndNotify(_isGutschein, _isGutschein, Function() isGutschein))
                        Exit Property
                    End If
                End If
                SetAndNotify(_isGutschein, value, Function() isGutschein)
            End If
        End Set
    End Property

    Public Property Matchcode As String
        Get
            Return _Matchcode
        End Get
        Set(value As String)
            ' Notification is raised only when the text actually differs, including a change from
            ' or to Nothing.
            If Object.Equals(_Matchcode, value) = False Then SetAndNotify(_Matchcode, value, Function() Matchcode)
        End Set
    End Property

End Class
