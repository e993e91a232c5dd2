' Represents a setting stored in the Vorgaben table rather than in Auftrag_StandardTexte_Details.
' Its starting value comes from VorgabeStr.GetVorgabewert for the key with the given default, and
' the inherited Save runs the commands built here; copying is disabled.
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class clsHierarchieSetting_Property
    Inherits clsHierarchieSetting

    Sub New(IsReadOnly As Boolean, Key As String, Bezeichnung As String, DefaultWert As String, Beschreibung As String)
        ' The stored value is fetched as a constructor argument and lands in the base field
        ' directly, so the node starts unmodified.
        MyBase.New(IsReadOnly, Key, Bezeichnung, VorgabeStr.GetVorgabewert(Key, DefaultWert), Beschreibung)
        AllowCopy = False
    End Sub
    Sub New(IsReadOnly As Boolean, Key As String, Bezeichnung As String, DefaultWert As String, Beschreibung As String, _
            ShowChildValues As Boolean, SeperatorChildValues As String)
        MyBase.New(IsReadOnly, Key, Bezeichnung, VorgabeStr.GetVorgabewert(Key, DefaultWert), Beschreibung, ShowChildValues, SeperatorChildValues)
        AllowCopy = False
    End Sub
    Friend Overrides Sub SetCommandObjekte()
        objCmdUPDATE.Connection = SqlConnect.GetSqlCon
        objCmdUPDATE.CommandType = CommandType.Text
        objCmdUPDATE.CommandText = "UPDATE Vorgaben SET Wert=@Wert WHERE Feldname=@Feldname"
        ' Uses the same update-then-insert pair as the base class, aimed at Vorgaben and with a
        ' 200-character value parameter.
        objCmdUPDATE.Parameters.Add("@Wert", SqlDbType.VarChar, 200)
        objCmdUPDATE.Parameters.AddWithValue("@Feldname", Key)
        '----------------------------------------------------------------
        objCmdINSERT.Connection = SqlConnect.GetSqlCon
        objCmdINSERT.CommandType = CommandType.Text
        objCmdINSERT.CommandText = "INSERT INTO Vorgaben(Feldname,Wert) VALUES(@Feldname,@Wert)"
        objCmdINSERT.Parameters.Add("@Wert", SqlDbType.VarChar, 200)
        objCmdINSERT.Parameters.AddWithValue("@Feldname", Key)
    End Sub
End Class
