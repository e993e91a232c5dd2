' Reads preset definitions from the VorgabenDefinition table in three ways: one definition by key
' and type, its stored default value converted to a chosen type, or a word search over the
' descriptive columns. Nachlesen and GetDefaultValue build the same filter, and the registry
' section only counts for LocalValue presets. DefinitionSuchen puts each found row into an
' observable list and into a VorgabeDefinitionCollection keyed by UniqueKey. It can also run a
' second, grouped query with the same WHERE clause and parameters to count entries per four-level
' path for a tree view. VorgabeDefinitionBaumBase holds the path names used by both definitions
' and tree nodes.
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

''' <summary>
''' A preset definition: the lookup triple of key, type and registry section, plus the texts loaded
''' from the database row and the inherited four-level path.
''' </summary>
Public Class VorgabeDefinition
    Inherits VorgabeDefinitionBaumBase
    Public Property VorgabeKey As String
    Public Property VorgabeTyp As VorgabeType
    Public Property VorgabeRegistrySection As RegistrySection
    Public Property VorgabeDefaultValue As String
    Public Property VorgabeInfoText As String
    ''' <summary>
    ''' in dieser Variable stehen die Modulen, auf den die Vorgabe eingestezt werden darf, z.B.: *1*4*5*
    ''' </summary>
    Public Property VorgabeProgrammModulFilter As String
    Public Property Bezeichnung As String

    ''' <summary>
    ''' Only the three lookup values are set here; the other properties stay Nothing until Nachlesen
    ''' or DefinitionSuchen fills them.
    ''' </summary>
    Sub New(VorgabeKey As String, VorgabeTyp As VorgabeType, VorgabeRegistrySection As RegistrySection)
        Me.VorgabeKey = VorgabeKey
        Me.VorgabeTyp = VorgabeTyp
        Me.VorgabeRegistrySection = VorgabeRegistrySection
    End Sub

    ''' <summary>
    ''' Loads the stored texts and path names for the current key, type and section into this
    ''' instance. It is the instance counterpart of GetDefaultValue and uses the same filter.
    ''' </summary>
    Public Sub Nachlesen()
        Dim DbCmd As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand
        DbCmd.CommandText = " SELECT TOP 1 [ID], [VorgabeDefaultValue], [VorgabeInfoText], " &
                            " [VorgabeProgrammModulFilter], [Bezeichnung], " &
                            " [ParentElementName], [ElementName], [SubElementName], [SubSubElementName] " &
                            " FROM [VorgabenDefinition] " &
                            " WHERE [VorgabeKey]=@VorgabeKey AND [VorgabeTyp]=@VorgabeTyp "
        ' Only LocalValue presets are told apart by registry section; for any other type the
        ' section is ignored, and if several rows match, TOP 1 returns just one of them.
        If VorgabeTyp = VorgabeType.LocalValue Then
            DbCmd.CommandText &= " AND [VorgabeRegistrySection]=@VorgabeRegistrySection "
            ' The section is compared by its enum member name, the same text that
            ' ConvertStringToRegistrySection parses back when searching.
            DbCmd.Parameters.AddWithValue("@VorgabeRegistrySection", UtilString.NZ(VorgabeRegistrySection.ToString))
        End If
        DbCmd.Parameters.AddWithValue("@VorgabeKey", UtilString.NZ(Me.VorgabeKey))
        ' The type column holds the enum's integer value, whereas the section column holds a name.
        DbCmd.Parameters.AddWithValue("@VorgabeTyp", UtilInt.NZ(Me.VorgabeTyp))
        Dim dtbl As DataTable = DbConnect.SqlConnector.GetData(DbCmd)
        ' When no row is found, nothing is assigned and the properties keep their earlier values,
        ' which are Nothing for a new instance.
        If dtbl IsNot Nothing AndAlso dtbl.Rows.Count > 0 Then
            Me.VorgabeDefaultValue = UtilString.NZ(dtbl.Rows(0)("VorgabeDefaultValue"))
            Me.VorgabeInfoText = UtilString.NZ(dtbl.Rows(0)("VorgabeInfoText"))
            Me.VorgabeProgrammModulFilter = UtilString.NZ(dtbl.Rows(0)("VorgabeProgrammModulFilter"))
            Me.Bezeichnung = UtilString.NZ(dtbl.Rows(0)("Bezeichnung"))
            Me.ParentElementName = UtilString.NZ(dtbl.Rows(0)("ParentElementName"))
            Me.ElementName = UtilString.NZ(dtbl.Rows(0)("ElementName"))
            Me.SubElementName = UtilString.NZ(dtbl.Rows(0)("SubElementName"))
            Me.SubSubElementName = UtilString.NZ(dtbl.Rows(0)("SubSubElementName"))
        End If

    End Sub

    ''' <summary>
    ''' Combines the constructor with Nachlesen, so callers get a filled object, or one with only
    ''' its lookup values set when the row does not exist.
    ''' </summary>
    Public Shared Function GetDefinition(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                         VorgabeRegistrySection As RegistrySection) As VorgabeDefinition
        Dim vDef As New VorgabeDefinition(VorgabeKey, VorgabeTyp, VorgabeRegistrySection)
        vDef.Nachlesen()
        Return vDef
    End Function


    ''' <summary>
    ''' Reads just the default value column, without building an object, and returns the raw result
    ''' of SqlConnect.GetOneValue. The typed wrappers below pass it to the matching NZ helper.
    ''' </summary>
    Public Shared Function GetDefaultValue(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                           VorgabeRegistrySection As RegistrySection) As Object
        Dim DbCmd As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand
        DbCmd.CommandText = "SELECT TOP 1 [VorgabeDefaultValue]" &
                            " FROM [VorgabenDefinition] " &
                            " WHERE [VorgabeKey]=@VorgabeKey AND [VorgabeTyp]=@VorgabeTyp "
        If VorgabeTyp = VorgabeType.LocalValue Then
            DbCmd.CommandText &= " AND [VorgabeRegistrySection]=@VorgabeRegistrySection "
            DbCmd.Parameters.AddWithValue("@VorgabeRegistrySection", UtilString.NZ(VorgabeRegistrySection.ToString))
        End If
        DbCmd.Parameters.AddWithValue("@VorgabeKey", UtilString.NZ(VorgabeKey))
        DbCmd.Parameters.AddWithValue("@VorgabeTyp", UtilInt.NZ(VorgabeTyp))

        Return SqlConnect.GetOneValue(DbCmd)
    End Function

    ''' <summary>
    ''' This and the four wrappers after it differ only in the NZ helper applied to
    ''' GetDefaultValue's result.
    ''' </summary>
    Public Shared Function GetDefaultValueStr(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                              VorgabeRegistrySection As RegistrySection) As String
        Return UtilString.NZ(GetDefaultValue(VorgabeKey, VorgabeTyp, VorgabeRegistrySection))
    End Function

    Public Shared Function GetDefaultValueInt(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                              VorgabeRegistrySection As RegistrySection) As Integer
        Return UtilInt.NZ(GetDefaultValue(VorgabeKey, VorgabeTyp, VorgabeRegistrySection))
    End Function

    Public Shared Function GetDefaultValueDouble(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                                 VorgabeRegistrySection As RegistrySection) As Double
        Return UtilDouble.NZ(GetDefaultValue(VorgabeKey, VorgabeTyp, VorgabeRegistrySection))
    End Function

    Public Shared Function GetDefaultValueBool(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                               VorgabeRegistrySection As RegistrySection) As Boolean
        Return UtilBool.NZ(GetDefaultValue(VorgabeKey, VorgabeTyp, VorgabeRegistrySection))
    End Function

    Public Shared Function GetDefaultValueDate(VorgabeKey As String, VorgabeTyp As VorgabeType,
                                               VorgabeRegistrySection As RegistrySection) As Date
        Return UtilDate.NZ(GetDefaultValue(VorgabeKey, VorgabeTyp, VorgabeRegistrySection))
    End Function


    ''' <param name="ProgrammModulModusFilter">byte, darf nicht null sein</param>
    Public Shared Function DefinitionSuchen(SuchBegriff As String,
                                            ProgrammModulModusFilter As Byte) As DefinitionSuchenResult
        ' Short form of the search that skips the second, grouped query, so ErgebnisBaumStruktur
        ' stays empty.
        Return DefinitionSuchen(SuchBegriff, ProgrammModulModusFilter, False)
    End Function


    ''' <summary>
    ''' Holds the search results. The same VorgabeDefinition objects are in both collections: the
    ''' observable list keeps the query order, and the keyed collection allows lookup by UniqueKey.
    ''' </summary>
    Public Class DefinitionSuchenResult
        Public Property GefundeneVorgabeDefinitionen As New ObjectModel.ObservableCollection(Of VorgabeDefinition)
        ''' <summary>
        ''' Adding a second definition with an equal UniqueKey makes the KeyedCollection throw, so
        ''' the search expects key, type and section to be unique after lowercasing.
        ''' </summary>
        Public Property GefundeneVorgabeDefinitionenKeyedCollection As VorgabeDefinitionCollection =
                New VorgabeDefinitionCollection()
        ''' <summary>
        ''' Filled only when BaumStrukturErmitteln is True; it holds one node per distinct
        ''' four-level path, with its row count.
        ''' </summary>
        Public Property ErgebnisBaumStruktur As New List(Of VorgabeDefinitionBaumBase)
    End Class

    ''' <param name="ProgrammModulModusFilter">byte, darf nicht null sein</param>
    Public Shared Function DefinitionSuchen(SuchBegriff As String,
                        ProgrammModulModusFilter As Byte, BaumStrukturErmitteln As Boolean) As DefinitionSuchenResult
        Dim Result As New DefinitionSuchenResult
        ' NZ gives the search text a value for Split below. A text with no spaces becomes one
        ' word, so every search adds at least one word condition.
        SuchBegriff = UtilString.NZ(SuchBegriff)
        Dim DbCmd As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand
        DbCmd.CommandText = " SELECT [ID], [VorgabeKey], [VorgabeTyp], [VorgabeRegistrySection], " &
                            "[VorgabeDefaultValue], [VorgabeInfoText], " &
                            " [VorgabeProgrammModulFilter], [Bezeichnung], " &
                            " [ParentElementName], [ElementName], [SubElementName], [SubSubElementName] " &
                            " FROM [VorgabenDefinition] "
        ' The module number becomes a LIKE pattern. For example, filter 4 gives "%4%", which
        ' matches the stored list "*1*4*5*" from the property comment.
        DbCmd.Parameters.AddWithValue("@ProgrammModulModusFilter", "%" & ProgrammModulModusFilter & "%")
        Dim WhereStr As String =
                " WHERE ([VorgabeProgrammModulFilter] LIKE @ProgrammModulModusFilter) "
        Dim I As Integer
        ' Words are split only at single spaces, and each word gets its own numbered parameter.
        Dim words As String() = SuchBegriff.Split(New Char() {" "c})
        Dim Parametername As String
        Dim Dtbl As DataTable = Nothing
        For Each word As String In words
            If word IsNot Nothing Then
                word = "%" & word & "%"
                I += 1
                Parametername = "@Param" & I
                DbCmd.Parameters.AddWithValue(Parametername, word)
                ' Each word must appear in at least one of the six text columns, and the words are
                ' joined with AND. For example, "Druck Rand" gives @Param1 = "%Druck%" and @Param2
                ' = "%Rand%", so a row must contain both words, each in any of those columns.
                WhereStr &= " AND ([Bezeichnung] LIKE " & Parametername &
                            " OR [VorgabeInfoText] LIKE " & Parametername &
                            " OR " &
                            "      [ParentElementName] LIKE " & Parametername &
                            " OR [ElementName] LIKE " & Parametername &
                            " OR " &
                            "      [SubElementName] LIKE " & Parametername &
                            " OR [SubSubElementName] LIKE " & Parametername &
                            " )"
            End If
        Next
        ' Sorting by the path names keeps rows of the same tree branch next to each other, in the
        ' same order as the grouped query below.
        DbCmd.CommandText &= WhereStr & " ORDER BY [ParentElementName], [ElementName], [SubElementName], [SubSubElementName], [Bezeichnung] "
        Dtbl = DbConnect.SqlConnector.GetData(DbCmd)
        If Dtbl IsNot Nothing Then
            For Each row As DataRow In Dtbl.Rows
                ' The type comes back as an integer and is converted to the enum implicitly, while
                ' the section is parsed from its stored name.
                Dim vDef As New VorgabeDefinition(UtilString.NZ(row("VorgabeKey")), UtilInt.NZ(row("VorgabeTyp")),
                                                  ConvertStringToRegistrySection(UtilString.NZ(row("VorgabeRegistrySection"))))
                vDef.VorgabeDefaultValue = UtilString.NZ(row("VorgabeDefaultValue"))
                vDef.VorgabeInfoText = UtilString.NZ(row("VorgabeInfoText"))
                vDef.VorgabeProgrammModulFilter = UtilString.NZ(row("VorgabeProgrammModulFilter"))
                vDef.Bezeichnung = UtilString.NZ(row("Bezeichnung"))
                vDef.ParentElementName = UtilString.NZ(row("ParentElementName"))
                vDef.ElementName = UtilString.NZ(row("ElementName"))
                vDef.SubElementName = UtilString.NZ(row("SubElementName"))
                vDef.SubSubElementName = UtilString.NZ(row("SubSubElementName"))
                Result.GefundeneVorgabeDefinitionen.Add(vDef)
                Result.GefundeneVorgabeDefinitionenKeyedCollection.Add(vDef)
            Next
        End If

        ' The grouped query reuses DbCmd with its parameters and WhereStr unchanged, so the counts
        ' refer to the same filtered rows. It only runs when the first query found something.
        If BaumStrukturErmitteln Then
            If Result.GefundeneVorgabeDefinitionen.Count > 0 Then
                DbCmd.CommandText = " SELECT [ParentElementName], [ElementName], [SubElementName], [SubSubElementName], COUNT(*) AS [ElementeCount] " &
                                      "  FROM [VorgabenDefinition]  " & WhereStr &
                                      " GROUP BY [ParentElementName], [ElementName], [SubElementName], [SubSubElementName] " &
                                      "  ORDER BY [ParentElementName], [ElementName], [SubElementName], [SubSubElementName]  "
                Dtbl = DbConnect.SqlConnector.GetData(DbCmd)
                If Dtbl IsNot Nothing Then
                    For Each row As DataRow In Dtbl.Rows
                        Dim vDef As New VorgabeDefinitionBaumBase
                        vDef.ParentElementName = UtilString.NZ(row("ParentElementName"))
                        vDef.ElementName = UtilString.NZ(row("ElementName"))
                        vDef.SubElementName = UtilString.NZ(row("SubElementName"))
                        vDef.SubSubElementName = UtilString.NZ(row("SubSubElementName"))
                        ' ElementeCount comes from COUNT(*) and is passed through the string NZ
                        ' helper before it is assigned to the Integer property.
                        vDef.ElementeCount = UtilString.NZ(row("ElementeCount"))
                        Result.ErgebnisBaumStruktur.Add(vDef)
                    Next
                End If
            End If
        End If

        Return Result
    End Function


    ''' <summary>
    ''' Turns a stored section name back into the enum, returning 0 for empty text or a name that
    ''' does not parse. Parse errors are only written to the debug output.
    ''' </summary>
    Private Shared Function ConvertStringToRegistrySection(RegistrySectionStr As String) _
        As RegistrySection
        Dim Ergebnis As RegistrySection = 0
        If Not UtilString.IsStringLeer(RegistrySectionStr) Then
            Try
                ' Enum.Parse also accepts numeric text, so a section stored as a number is read
                ' too.
                Ergebnis = CInt([Enum].Parse(GetType(RegistrySection), RegistrySectionStr))
            Catch ex As Exception
                Debug.Print("VorgabeDefinition Parse Error: " & ex.Message)
            End Try
        End If
        Return Ergebnis
    End Function

    Public ReadOnly Property UniqueKey As String
        Get
            ' The key and section are lowercased, so keys that differ only in case collide. The
            ' type is added by its enum name, for example "LocalValue¿" followed by the lowercased
            ' key, "¿" and the lowercased section name.
            Return $"{VorgabeTyp}¿{VorgabeKey?.ToLower}¿{VorgabeRegistrySection.ToString?.ToLower}"
        End Get
    End Property

End Class

''' <summary>
''' Indexes definitions by UniqueKey, so a lookup needs the same type name and the lowercased key
''' and section.
''' </summary>
Public Class VorgabeDefinitionCollection
    Inherits ObjectModel.KeyedCollection(Of String, VorgabeDefinition)

    Protected Overrides Function GetKeyForItem(item As VorgabeDefinition) As String
        Return item.UniqueKey
    End Function
End Class

''' <summary>
''' The four-level path is shared by definitions and tree nodes. Only grouped tree nodes set
''' ElementeCount; definitions leave it 0.
''' </summary>
Public Class VorgabeDefinitionBaumBase
    Public Property ParentElementName As String
    Public Property ElementName As String
    Public Property SubElementName As String
    Public Property SubSubElementName As String
    ''' <summary>
    ''' Anzahl der Elemente in der Struktur-Ebene
    ''' </summary>
    Public Property ElementeCount As Integer
End Class
