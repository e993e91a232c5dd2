' Holds a checklist's ID and Bezeichnung, and writes or removes its record in KD_CheckListenBasis.
' Anlegen picks an ID when no positive one was set, then inserts. Löschen clears the matching
' KD_CheckListenBasisTexte rows before it deletes the base row.
Option Strict On

Imports Quatero.Basis.Datentypen

Imports System.Data.SqlClient

Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein.KDConnect

Public Class KDChecklistenBasis

    Public Property CheckListenID() As Int32
    Public Property Bezeichnung() As String

    Public Sub New(nCheckListenID As Int32)
        Me.CheckListenID = nCheckListenID
    End Sub

    Public Sub New(nBezeichnung As String)
        Me.Bezeichnung = nBezeichnung
    End Sub

    Public Sub New(nCheckListenID As Int32, nBezeichnung As String)
        Me.CheckListenID = nCheckListenID
        Me.Bezeichnung = nBezeichnung
    End Sub

    Public Sub Anlegen()
        ' An ID of zero or less, as the Bezeichnung-only constructor leaves it, triggers
        ' allocation; a positive ID is inserted as given.
        If Not CheckListenID > 0 Then
            CheckListenID = Me.GetNeueCheckListenID
        End If
        Dim sql As New SqlShortInsert("KD_CheckListenBasis")
        sql.AddFeldWithValue("CheckListenID", CheckListenID)
        sql.AddFeldWithValue("Bezeichnung", Bezeichnung)
        sql.Execute()
    End Sub

    Public Sub Löschen()
        If Not CheckListenID > 0 Then Exit Sub

        Dim Command As SqlCommand = Allgemein.KDConnect.SqlConnector.CreateSqlCommand

        ' Texts are deleted first so that no text rows remain for a checklist whose base row is
        ' gone.
        Command.CommandText = "DELETE FROM KD_CheckListenBasisTexte WHERE ChecklistenID=" & CheckListenID
        Command.ExecuteNonQuery()

        Command.CommandText = "DELETE FROM KD_CheckListenBasis WHERE ChecklistenID=" & CheckListenID
        Command.ExecuteNonQuery()
    End Sub

    Private Function GetNeueCheckListenID() As Int32
        ' The next ID is the highest stored CheckListenID plus one, so a highest ID of 7 gives 8.
        Return (UtilInt.NZ(Allgemein.KDConnect.SqlConnector.DMax("CheckListenID", "KD_CheckListenBasis", "")) + 1)
    End Function

End Class
