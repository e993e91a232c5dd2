' Editable wrapper for one quick-access article row that persists through a table adapter passed
' in by the caller. Löschen deletes the row in the table and in the database in one step, and
' Speichern writes any pending changes.
Imports Quatero.Basis
Public Class clsDaten_Artikel_SchnellZugriff_Row
    Inherits clsDaten_Artikel_SchnellZugriff_Row_Definition

#Region "Properties"

    Private BeimSpeichern As Boolean = False

    Private objSchnellZugriffTableAdapter As Artikel_Kasse_SchnellZugriffTableAdapters.Artikel_Kasse_SchnellZugriffTableAdapter

#End Region

#Region "Methoden"
    ''' <summary>
    ''' Overridable so derived wrappers can change how deletion works; the "Row" notification is
    ''' raised only after the database update.
    ''' </summary>
    Public Overridable Sub Löschen()
        Row.Delete()
        objSchnellZugriffTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub


#End Region

    Public Sub Speichern()
        ' A call arriving while an Update is already running returns without saving.
        If BeimSpeichern = False Then
            BeimSpeichern = True

            objSchnellZugriffTableAdapter.Update(Row)

            BeimSpeichern = False
        End If
    End Sub
    Public Sub New(ByVal R As Artikel_Kasse_SchnellZugriff.Artikel_Kasse_SchnellZugriffRow, ByVal objSchnellZugriffTableAdapter As Artikel_Kasse_SchnellZugriffTableAdapters.Artikel_Kasse_SchnellZugriffTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objSchnellZugriffTableAdapter = objSchnellZugriffTableAdapter
    End Sub


    Public Sub New()
        ' Both the row and the adapter stay Nothing here.
        Me.New(Nothing, Nothing)
    End Sub

End Class
