' Represents one setting as a node in a tree shown row by row in a DataGridView; each node holds
' its grid row, its parent and its children in Nodes. Expanding or collapsing a node shows or
' hides the rows beneath it. Changing Wert marks the node modified, and Save writes it to
' Auftrag_StandardTexte_Details with commands built once in the constructor. Subclasses replace
' SetCommandObjekte and Save to store the value elsewhere.
Option Compare Text

Imports System.Windows.Forms
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Public Class clsHierarchieSetting
    Friend objCmdUPDATE As New SqlCommand
    Friend objCmdINSERT As New SqlCommand
    Private blnModified As Boolean = False
    Private blnExpanded As Boolean
    Private strKey As String

    Public Property Row As DataGridViewRow
    Public Property IsReadOnly As Boolean = False
    Public Property Parent As clsHierarchieSetting = Nothing
    Public Property PrevNode As clsHierarchieSetting = Nothing
    Public Property NextNode As clsHierarchieSetting = Nothing
    Public Property Nodes As New Collection
    ''' <summary>
    ''' Das Setting kann über mehrere Zeilen gehen
    ''' </summary>
    ''' <remarks></remarks>
    Public Property MultiLine As Boolean
    ''' <summary>
    ''' Im Dataset werden neben der DataSource.Key-Spalte, DataSource.Name-Spalte
    ''' auch die Werte der KindSettings angezeigt
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ShowChildValues As Boolean
    Public Property SeperatorChildValues As String
    Public Property Tiefe As Integer = 0
    Public Property AllowCopy As Boolean = True
    '#####################################################################################
    Public Property Key As String
    Public Property Modified As Boolean
        Get
            Return blnModified
        End Get
        Set(value As Boolean)
            blnModified = value
        End Set
    End Property

    Private objNodeIndex As Collection
    Private strWert As String
    Public Property Wert As String
        Get
            If IsNothing(strWert) Then
                Return ""
            Else
                Return strWert
            End If
        End Get
        Set(value As String)
            ' Once set, the flag stays set until Save resets it. Assigning the same text again
            ' does not set it, and VB treats Nothing and "" as equal here.
            blnModified = blnModified Or strWert <> value
            strWert = value
        End Set
    End Property
    Public Property Bezeichnung As String
    Public Property Beschreibung As String
    Public Property Expanded As Boolean
        Get
            ' A leaf always reports collapsed, whatever was last assigned.
            If HasChilds() Then
                Return blnExpanded
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            blnExpanded = value
            ChildsEinAusblenden(value)
        End Set
    End Property
    ''' <summary>
    ''' Recurses through the subtree. Hiding descends into every child, while showing descends only
    ''' into children that are themselves expanded, so collapsed branches keep their rows hidden.
    ''' </summary>
    Private Sub ChildsEinAusblenden(Sichtbar As Boolean)
        Try
            For Each objTmp As clsHierarchieSetting In Nodes
                If objTmp.HasChilds Then
                    objTmp.Row.Visible = Sichtbar
                    If (objTmp.Expanded Or Not Sichtbar) Then objTmp.ChildsEinAusblenden(Sichtbar)
                Else
                    objTmp.Row.Visible = Sichtbar
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
    Public Function HasChilds() As Boolean
        Return Nodes.Count > 0
    End Function
    Sub New(IsReadOnly As Boolean, Key As String, Bezeichnung As String, Wert As String, Beschreibung As String)
        Me.New(IsReadOnly, Key, Bezeichnung, Wert, Beschreibung, False, "")
    End Sub
    Sub New(IsReadOnly As Boolean, Key As String, Bezeichnung As String, Wert As String, Beschreibung As String, _
            ShowChildValues As Boolean, SeperatorChildValues As String)
        Me.Key = Key
        Me.Bezeichnung = Bezeichnung
        ' Assigned to the field, not the Wert property, so the initial value does not count as a
        ' change.
        strWert = Wert
        Me.Beschreibung = Beschreibung
        Me.ShowChildValues = ShowChildValues
        Me.SeperatorChildValues = SeperatorChildValues
        Me.IsReadOnly = IsReadOnly
        ' Commands exist only for writable nodes with a key. Because this runs inside the base
        ' constructor, an override sees only what is already set here, such as Key.
        If Key <> "" And Not Me.IsReadOnly Then SetCommandObjekte()
    End Sub
    Friend Overridable Sub SetCommandObjekte()
        objCmdUPDATE.Connection = SqlConnect.GetSqlCon
        objCmdUPDATE.CommandType = CommandType.Text
        objCmdUPDATE.CommandText = "UPDATE Auftrag_StandardTexte_Details SET Wert=@Wert WHERE Feldname=@Feldname"
        ' @Wert gets its value in Save. @Feldname is fixed to the Key at construction, so changing
        ' Key later does not redirect the commands.
        objCmdUPDATE.Parameters.Add("@Wert", SqlDbType.VarChar, 100)
        objCmdUPDATE.Parameters.AddWithValue("@Feldname", Key)
        '----------------------------------------------------------------
        objCmdINSERT.Connection = SqlConnect.GetSqlCon
        objCmdINSERT.CommandType = CommandType.Text
        objCmdINSERT.CommandText = "INSERT INTO Auftrag_StandardTexte_Details(Feldname,Wert) VALUES(@Feldname,@Wert)"
        objCmdINSERT.Parameters.Add("@Wert", SqlDbType.VarChar, 100)
        objCmdINSERT.Parameters.AddWithValue("@Feldname", Key)
    End Sub
    Public Overridable Sub Save()
        If Modified And Key <> "" And Not IsReadOnly Then
            Debug.Print("Save")
            objCmdUPDATE.Parameters("@Wert").Value = Wert
            ' Updates first; if no row has this Feldname yet, inserts it instead.
            If objCmdUPDATE.ExecuteNonQuery() = 0 Then
                objCmdINSERT.Parameters("@Wert").Value = Wert
                objCmdINSERT.ExecuteNonQuery()
            End If
            Modified = False
        End If
    End Sub

End Class
