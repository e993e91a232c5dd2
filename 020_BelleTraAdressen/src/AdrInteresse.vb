' Holds one interest designation and flags that mark it for update, insert or deletion in
' AdressenInteressenBezeichnungen. Speichern carries out one of these actions per call. On update
' it also copies a changed InteressenId to the link rows in AdressenInteressen Neu that share the
' same AdrInterBezID. InteressenIdBackup must be set to the id as loaded for that change check to
' work.
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datenbank

Public Class AdrInteresse
    ''' <summary>
    ''' Key of the designation row; every WHERE clause here selects by it.
    ''' </summary>
    Private m_AdrInterBezID As Integer
    Private m_InteressenId As String = ""
    ''' <summary>
    ''' Compared with m_InteressenId in AdressVerknüpfungAnpassen to decide whether link rows need
    ''' the new id.
    ''' </summary>
    Private m_InteressenIdBackup As String = ""
    Private m_Bezeichnung As String = ""
    Private m_AdrGruppe As Allgemein.AdrGruppe
    Private m_BezeichnungNeu As String = Nothing

    ''' <summary>
    ''' The three flags are set by the caller and read only by Speichern.
    ''' </summary>
    Private m_DeleteFlag As Boolean = False
    Private m_UpdateFlag As Boolean = False
    Private m_InsertFlag As Boolean = False

    Public Sub Speichern()
        ' Flags are checked in the order update, insert, delete and only the first one set runs,
        ' so an item with both UpdateFlag and DeleteFlag is only updated.
        If m_UpdateFlag Then
            With New SqlShortUpdate("AdressenInteressenBezeichnungen", "AdrInterBezID=" & m_AdrInterBezID)
                .AddFeldWithValue("InteressenID", m_InteressenId)
                .AddFeldWithValue("Bezeichnung", m_Bezeichnung)
                .Execute()
            End With

            ' Runs after the designation row is written, so the link rows follow its new
            ' InteressenId.
            AdressVerknüpfungAnpassen()

        ElseIf m_InsertFlag Then
            With New SqlShortInsert("AdressenInteressenBezeichnungen")
                .AddFeldWithValue("InteressenID", m_InteressenId)
                .AddFeldWithValue("Bezeichnung", m_Bezeichnung)
                ' AdrGruppe is written only on insert; an update leaves the stored group as it is.
                .AddFeldWithValue("AdrGruppe", m_AdrGruppe)
                .Execute()
            End With
        ElseIf m_DeleteFlag Then
            ' Removes the designation first, then every link row that refers to it by
            ' AdrInterBezID.
            Allgemein.AdrConnect.SqlConnector.RunSql("DELETE FROM AdressenInteressenBezeichnungen WHERE AdrInterBezID=" & m_AdrInterBezID, True, True, 30)
            Allgemein.AdrConnect.SqlConnector.RunSql("DELETE FROM [AdressenInteressen Neu] WHERE AdrInterBezID=" & m_AdrInterBezID, True, True, 30)
        End If
    End Sub

    Private Sub AdressVerknüpfungAnpassen()
        ' When the id is unchanged no link rows are touched, e.g. for an update that changes only
        ' Bezeichnung.
        If m_InteressenId <> m_InteressenIdBackup Then
            With New SqlShortUpdate("AdressenInteressen Neu", "AdrInterBezID=" & m_AdrInterBezID)
                .AddFeldWithValue("InteressenID", m_InteressenId)
                .Execute()
            End With
        End If
    End Sub


#Region "Properties"

    Public Property AdrInterBezID As Integer
        Get
            Return m_AdrInterBezID
        End Get
        Set(value As Integer)
            m_AdrInterBezID = value
        End Set
    End Property

    Public Property InteressenId As String
        Get
            Return m_InteressenId
        End Get
        Set(value As String)
            m_InteressenId = value
        End Set
    End Property

    Public Property InteressenIdBackup As String
        Get
            Return m_InteressenIdBackup
        End Get
        Set(value As String)
            m_InteressenIdBackup = value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return m_Bezeichnung
        End Get
        Set(value As String)
            m_Bezeichnung = value
        End Set
    End Property

    Public Property AdrGruppe As AdrGruppe
        Get
            Return m_AdrGruppe
        End Get
        Set(value As AdrGruppe)
            m_AdrGruppe = value
        End Set
    End Property

    Public Property DeleteFlag As Boolean
        Get
            Return m_DeleteFlag
        End Get
        Set(value As Boolean)
            m_DeleteFlag = value
        End Set
    End Property

    Public Property UpdateFlag As Boolean
        Get
            Return m_UpdateFlag
        End Get
        Set(value As Boolean)
            m_UpdateFlag = value
        End Set
    End Property

    Public Property InsertFlag As Boolean
        Get
            Return m_InsertFlag
        End Get
        Set(value As Boolean)
            m_InsertFlag = value
        End Set
    End Property

#End Region

End Class
