' Lets bound views edit two columns of one bundle line row and saves that row through its table
' adapter; each setter writes the row first and then raises PropertyChanged for its own name, and
' Speichern must follow for the change to reach the database.
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel

''' <summary>
''' Wraps one bundle line row (ArtikelMakros) and the table adapter that writes it back. Getters
''' return "", 0 or False when no row is attached, but setters write straight into Row and need one.
''' </summary>
Public Class clsDaten_ArtikelMakros_Row_Definition
    Implements INotifyPropertyChanged
    Public objTableAdapter As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter
    Public Property Row As ArtikelMakros.ArtikelMakrosRow

    Public Overridable Property ArtikelNr As String
        Get
            If Row IsNot Nothing Then Return UtilString.NZ(Row.ArtikelNr, "")
            Return ""
        End Get
        Set(value As String)
            Row.ArtikelNr = UtilString.NZ(value, "")
            PropertyChanged("ArtikelNr")
        End Set
    End Property

    Public Overridable Property ZeilenNummer As Int32
        Get
            If Row IsNot Nothing Then Return UtilInt.NZ(Row.ZeilenNummer, 0)
            Return 0
        End Get
        Set(value As Int32)
            Row.ZeilenNummer = UtilInt.NZ(value, 0)
            PropertyChanged("ZeilenNummer")
        End Set
    End Property

    ''' <summary>
    ''' Private, so listeners attach only through INotifyPropertyChanged; the public sub beside it
    ''' lets any caller, such as a subclass, announce a change by name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    Public Overridable Sub Speichern()
        Try
            ' Writes only this row; without an adapter nothing happens, and an error goes to a
            ' message box instead of to the caller.
            If objTableAdapter IsNot Nothing Then objTableAdapter.Update(Row)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub New(ByVal R As ArtikelMakros.ArtikelMakrosRow, ByVal objTableAdapter As ArtikelMakrosTableAdapters.ArtikelMakrosTableAdapter)
        Me.Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub
End Class
