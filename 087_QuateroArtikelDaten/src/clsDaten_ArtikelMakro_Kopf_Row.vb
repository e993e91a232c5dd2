' Wraps one macro header row (ArtikelMakro_Kopf) so a bound UI can read and edit it, raising
' PropertyChanged after each change. clsDaten_ArtikelMakro_Kopf_Row_Definition maps the row's
' columns to properties: getters fall back to empty or zero values when no row is attached, while
' setters write straight into the row. Changes are written to the database only through Speichern
' or Löschen, via the shared table adapter. The derived clsDaten_ArtikelMakro_Kopf_Row adds values
' read live with SQL from Artikel_Bilder and ArtikelMakro_Gruppen, keyed by HKZ and MakroNummer,
' plus a selection flag kept only in memory.
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities.DatenReader
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports System.ComponentModel

Public Class clsDaten_ArtikelMakro_Kopf_Row_Definition
    Implements INotifyPropertyChanged
    Public objTableAdapter As Daten.ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter
    Private m_Row As ArtikelMakro_Kopf.ArtikelMakro_KopfRow

    ''' <summary>
    ''' Assigning a new row raises a change only for "Row", not for the column properties, so
    ''' bindings to those properties are not told about the swap.
    ''' </summary>
    Public Property Row() As ArtikelMakro_Kopf.ArtikelMakro_KopfRow
        Get
            If m_Row Is Nothing Then
                Return Nothing
            Else
                Return m_Row
            End If
        End Get
        Set(ByVal Value As ArtikelMakro_Kopf.ArtikelMakro_KopfRow)
            m_Row = Value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Sets a public property of this object by its name through reflection. An unknown name is
    ''' silently ignored, and the value must fit the property's type or SetValue throws.
    ''' </summary>
    Public Sub Set_Property(PropName As String, Value As Object)
        Dim objType As Type = Me.GetType()
        Dim objPropertyInfo As Reflection.PropertyInfo
        objPropertyInfo = objType.GetProperty(PropName)
        If objPropertyInfo IsNot Nothing Then objPropertyInfo.SetValue(Me, Value, Nothing)
    End Sub

    Public ReadOnly Property RowIsBesetzt As Boolean
        Get
            Return Row IsNot Nothing
        End Get
    End Property
    ''' <summary>
    ''' Every column setter in this class dereferences Row without checking it, so Row must be set
    ''' before any assignment or a NullReferenceException follows. The getters check for a missing
    ''' row instead.
    ''' </summary>
    Public Property HKZ As String
        Set(value As String)
            Row.HKZ = UtilString.NZ(value, "")
            PropertyChanged("HKZ")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilString.NZ(Row.HKZ, "")
            Else
                Return ""
            End If
        End Get
    End Property

    Public Property MakroNummer As String
        Set(value As String)
            Row.MakroNummer = UtilString.NZ(value, "")
            PropertyChanged("MakroNummer")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilString.NZ(Row.MakroNummer, "")
            Else
                Return ""
            End If
        End Get
    End Property

    Public Property Bezeichnung As String
        Set(value As String)
            Row.Bezeichnung = UtilString.NZ(value, "")
            PropertyChanged("Bezeichnung")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilString.NZ(Row.Bezeichnung, "")
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' This is the only column setter that persists at once: it calls Speichern before raising the
    ''' change.
    ''' </summary>
    Property AnzahlArtikel As Integer
        Set(value As Integer)
            Row.AnzahlArtikel = UtilInt.NZ(value, "")
            Speichern()
            PropertyChanged("AnzahlArtikel")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilInt.NZ(Row.AnzahlArtikel, "")
            Else
                Return 0
            End If
        End Get
    End Property

    Property GesamtPreis As Double
        Set(value As Double)
            Row.Gesamtpreis = UtilDouble.NZ(value, "")
            PropertyChanged("GesamtPreis")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilDouble.NZ(Row.Gesamtpreis, "")
            Else
                Return 0
            End If
        End Get
    End Property

    Property FuerOnlineZulassen As Boolean
        Set(value As Boolean)
            Row.FuerOnlineZulassen = UtilBool.NZ(value, "")
            PropertyChanged("FuerOnlineZulassen")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilBool.NZ(Row.FuerOnlineZulassen, "")
            Else
                Return False
            End If
        End Get
    End Property

    Property ID As Integer
        Set(value As Integer)
            Row.ID = UtilInt.NZ(value, "")
            PropertyChanged("ID")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilInt.NZ(Row.ID, 0)
            Else
                Return 0
            End If
        End Get
    End Property

    Property Typ As Integer
        Set(value As Integer)
            Row.Typ = UtilInt.NZ(value, "")
            PropertyChanged("Typ")
        End Set
        Get
            If Row IsNot Nothing Then
                Return UtilInt.NZ(Row.Typ, 0)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gruppe is passed through the string helper and then converted back with CInt in both
    ''' directions.
    ''' </summary>
    Property Gruppe As Integer
        Set(value As Integer)
            Row.Gruppe = CInt(UtilString.NZ(value, ""))
            PropertyChanged("Gruppe")
        End Set
        Get
            If Row IsNot Nothing Then
                Return CInt(UtilString.NZ(Row.Gruppe, ""))
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The interface event is private and renamed, so the public PropertyChanged sub is the single
    ''' way to raise it, also from the derived class.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Delete only marks the row as deleted; the adapter Update sends that deletion to the
    ''' database. Without an adapter, the row stays marked only in memory.
    ''' </summary>
    Public Sub Löschen()
        Row.Delete()
        If objTableAdapter IsNot Nothing Then objTableAdapter.Update(Row)
    End Sub

    ''' <summary>
    ''' BeimSpeichern blocks re-entry, so a call made while an Update is running returns at once.
    ''' Errors are shown in a message box instead of being thrown.
    ''' </summary>
    Public Sub Speichern()
        Try
            If BeimSpeichern Then Exit Sub
            BeimSpeichern = True
            If objTableAdapter IsNot Nothing Then objTableAdapter.Update(Row)
            BeimSpeichern = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private BeimSpeichern As Boolean = False

    Public Sub New(ByVal R As ArtikelMakro_Kopf.ArtikelMakro_KopfRow,
                   ByVal objTableAdapter As Daten.ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter)
        Me.Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub
    Public Sub New()
        MyClass.New(Nothing, Nothing)
    End Sub
End Class

''' <summary>
''' Adds database lookups and a selection flag to the header row. HKZ and MakroNummer key the
''' picture and group lookups.
''' </summary>
Public Class clsDaten_ArtikelMakro_Kopf_Row
    Inherits clsDaten_ArtikelMakro_Kopf_Row_Definition

    Private m_IsSelektiert As Boolean
    ''' <summary>
    ''' The picture counts as present when Artikel_Bilder has a row with this HKZ and the macro
    ''' number stored as BestellNummer. Single quotes are doubled so values stay inside the SQL
    ''' literals, so the HKZ O'K becomes 'O''K'.
    ''' </summary>
    Private ReadOnly Property MakroBild_Vorhanden() As Boolean
        Get
            Return UtilInt.NZ(SqlConnector.DCount("Dateiname", "Artikel_Bilder", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNummer='" & Replace(MakroNummer, "'", "''") & "'")) > 0
        End Get
    End Property
    ''' <summary>
    ''' The setter updates the existing picture row, or inserts one when none is found, so each call
    ''' leaves a Dateiname stored for this macro.
    ''' </summary>
    Public Property MakroBild_Dateiname() As String
        Get
            Return UtilString.NZ(SqlConnector.DLookUp("Dateiname", "Artikel_Bilder", "HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNummer='" & Replace(MakroNummer, "'", "''") & "'"))
        End Get
        Set(ByVal Value As String)
            Dim Sql As String
            If MakroBild_Vorhanden = True Then
                Sql = "Update Artikel_Bilder SET Dateiname='" & Replace(Value, "'", "''") & "' WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND BestellNummer='" & Replace(MakroNummer, "'", "''") & "'"
            Else
                Sql = "INSERT INTO Artikel_Bilder (Dateiname, HKZ, BestellNummer) Values ('" & Replace(Value, "'", "''") & "','" & Replace(HKZ, "'", "''") & "','" & Replace(MakroNummer, "'", "''") & "')"
            End If
            SqlConnector.RunSql(Sql)
            PropertyChanged("MakroBild_Dateiname")
        End Set
    End Property

    ''' <summary>
    ''' Reads the group's Bezeichnung for the current Gruppe on every access; it is not cached.
    ''' </summary>
    Public ReadOnly Property Gruppe_String As String
        Get
            Return UtilString.NZ(SqlConnector.DLookUp("Bezeichnung", "ArtikelMakro_Gruppen", "ID=" & Gruppe))
        End Get
    End Property

    ''' <summary>
    ''' Casts Typ to eVerwendungsZweck_Makro. A value without a matching member converts to its
    ''' digits, so 7 becomes "7".
    ''' </summary>
    Public ReadOnly Property Typ_String As String
        Get
            Dim VerwTyp As eVerwendungsZweck_Makro = CType(UtilInt.NZ(Typ), eVerwendungsZweck_Makro)
            VerwTyp.ToString()
            Return VerwTyp.ToString
        End Get
    End Property

    ''' <summary>
    ''' The Gruppe and Typ setters do not notify the derived string properties, so callers run this
    ''' after changing either value to refresh bindings.
    ''' </summary>
    Public Sub GruppeUndTypNachlesen()
        PropertyChanged("Gruppe_String")
        PropertyChanged("Typ_String")
    End Sub

    ''' <summary>
    ''' The flag lives only in this object and is never written to the row or the database.
    ''' </summary>
    Public Property IsSelektiert As Boolean
        Set(value As Boolean)
            m_IsSelektiert = value
            PropertyChanged("IsSelektiert")
        End Set
        Get
            Return m_IsSelektiert
        End Get
    End Property
    Public Sub New(ByVal R As ArtikelMakro_Kopf.ArtikelMakro_KopfRow,
                   ByVal objTableAdapter As Daten.ArtikelMakro_KopfTableAdapters.ArtikelMakro_KopfTableAdapter)
        MyBase.New(R, objTableAdapter)
        Me.Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub
    Public Sub New()
        MyClass.New(Nothing, Nothing)
    End Sub
End Class
