Imports System.Data.SQLite
Imports System.Windows.Forms

''' <summary>
''' Settings live in table Vorgaben as Name/Value pairs. Every method uppercases the key, so keys
''' are case-insensitive as long as all reads and writes go through this class.
''' </summary>
Public Class GlobaleVariablenSQL

    Private DB As clsBaseDB

    Public Sub New(ByRef objDB As Object)
        ' objDB must be a clsBaseDB or a subclass; any other object fails on this assignment with
        ' a cast error.
        DB = objDB
    End Sub

#Region "Custom Properties"

    Public Function GetCustomProperty(strKey As String, ByRef Connection As SQLiteConnection) As String
        Dim dtrVorgaben As New DataTable
        ' Single quotes in the key are doubled so it stays one SQL string literal. If a key has
        ' several rows, only the first is used; a missing key gives an empty string.
        dtrVorgaben.Load(DB.executeQuery("SELECT Value FROM Vorgaben WHERE Name='" & Replace(UCase(strKey), "'", "''") & "'", Connection))
        Dim rowVorgabe As DataRow

        If dtrVorgaben.Rows.Count > 0 Then
            rowVorgabe = dtrVorgaben.Rows(0)
            Return rowVorgabe("Value").ToString
        Else
            'hätte es den Eintrag in der Datenbank besser zuerst geben sollen
            'stattdessen Leerstring zurückgeben
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same lookup, but a missing key returns DefaultWert without storing anything.
    ''' </summary>
    Public Function GetCustomProperty(strKey As String, DefaultWert As String, ByRef Connection As SQLiteConnection) As String

        Dim dtrVorgaben As New DataTable
        dtrVorgaben.Load(DB.executeQuery("SELECT Value FROM Vorgaben WHERE Name='" & Replace(UCase(strKey), "'", "''") & "'", Connection))
        Dim rowVorgabe As DataRow

        If dtrVorgaben.Rows.Count > 0 Then
            rowVorgabe = dtrVorgaben.Rows(0)
            Return rowVorgabe("Value").ToString
        Else
            'hätte es den Eintrag in der Datenbank besser zuerst geben sollen
            'stattdessen den DefaultWet zurückgeben
            Return DefaultWert
        End If
    End Function

    ''' <summary>
    ''' Unlike the overload above, the first read of a missing key also stores DefaultWert, so later
    ''' reads find it.
    ''' </summary>
    Public Function GetCustomPropertyDefault(strKey As String, DefaultWert As String, ByRef Connection As SQLiteConnection) As String

        Dim dtrVorgaben As New DataTable
        dtrVorgaben.Load(DB.executeQuery("SELECT Value FROM Vorgaben WHERE Name='" & Replace(UCase(strKey), "'", "''") & "'", Connection))
        Dim rowVorgabe As DataRow

        If dtrVorgaben.Rows.Count > 0 Then
            rowVorgabe = dtrVorgaben.Rows(0)
            Return rowVorgabe("Value").ToString
        Else
            DB.RunSQL("INSERT INTO Vorgaben (Name, Value) Values('" & Replace(UCase(strKey), "'", "''") & "', '" & Replace(DefaultWert, "'", "''") & "')", Connection, False, True)
            Return DefaultWert
        End If
    End Function

    Public Sub SetCustomProperty(strKey As String, newValue As String, ByRef Connection As SQLiteConnection)

        Dim dtrVorgaben As New DataTable
        dtrVorgaben.Load(DB.executeQuery("SELECT Value FROM Vorgaben WHERE Name='" & Replace(UCase(strKey), "'", "''") & "'", Connection))
        ' Update an existing key, otherwise insert it, so this method by itself never adds a
        ' second row for the same key.
        If dtrVorgaben.Rows.Count > 0 Then
            DB.RunSQL("Update Vorgaben SET Value='" & Replace(newValue, "'", "''") & "' WHERE Name='" & Replace(UCase(strKey), "'", "''") & "'", Connection, False, True)
        Else
            DB.RunSQL("INSERT INTO Vorgaben (Name, Value) Values('" & Replace(UCase(strKey), "'", "''") & "', '" & Replace(newValue, "'", "''") & "')", Connection, False, True)
        End If
    End Sub

#End Region

#Region "User Preferences"

    ''' <summary>
    ''' Lädt die Properties-Werte
    ''' </summary>
    ''' <param name="colControls">Die Controls, deren Settings geladen werden sollen (meist: Formularname.Controls)</param>
    ''' <remarks>
    ''' - nutzt die Control-Eigenschaft "Tag" für den Speicherort
    ''' - erwartet dort Eingaben nach dem Muster "Setting;DBSpalte" (ohne Anführungsstriche), z.B. "DBSpalte"; 
    '''   alternativ auch "Setting;Infotabelle;DBSpalte" z.B. "InfoArtikelstamm;ArtikelNr"
    ''' </remarks>
    Public Sub loadPreferences(ByRef colControls As System.Windows.Forms.Control.ControlCollection, ByRef Connection As SQLite.SQLiteConnection)

        Dim ctl As System.Windows.Forms.Control
        Dim strPrefName As String
        Dim strPrefTable As String
        Dim strPrefValue As String

        ' Only controls directly in this collection are visited; controls inside panels or group
        ' boxes need their own call with that container's Controls.
        For Each ctl In colControls
            ' A missing Tag compares equal to "" here, so untagged controls are skipped.
            If ctl.Tag <> "" Then
                If LCase(ctl.Tag.ToString).Contains("setting;") Then
                    'Lies Tag und ersetze alles bis zum ersten ";" inkl. mit "" und setze alles auf GROSSBUCHSTABEN
                    strPrefName = UCase(ctl.Tag.ToString).Replace("SETTING;", "")
                    strPrefTable = ""
                    If strPrefName.Contains(";") Then
                        ' With "Setting;A;B" the key read is A, the part before the next
                        ' semicolon.
                        strPrefValue = Me.GetCustomProperty(strPrefName.Split(";"c)(0), "", Connection)
                        strPrefTable = UCase(Split(strPrefName, ";")(1))        'Tabelle
                    Else
                        strPrefValue = Me.GetCustomProperty(strPrefName, "", Connection)            'nur Spalte
                    End If
                    'Hole den Wert aus der Preference-Datenbank und schreibe ihn in  das Control
                    Me.setPreferenceToControl(ctl, strPrefValue)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Speichert die Properties-Werte
    ''' </summary>
    ''' <param name="colControls">Die Controls, deren Settings gespeichert werden sollen (meist: Formularname.Controls)</param>
    ''' <remarks>
    ''' - nutzt die Control-Eigenschaft "Tag" für den Speicherort
    ''' - erwartet dort Eingaben nach dem Muster "Setting;DBSpalte" (ohne Anführungsstriche), z.B. "DBSpalte"; 
    '''   alternativ auch "Setting;Infotabelle;DBSpalte" z.B. "InfoArtikelstamm;ArtikelNr"
    ''' </remarks>
    Public Sub savePreferences(ByRef colControls As System.Windows.Forms.Control.ControlCollection, ByRef Connection As SQLite.SQLiteConnection)

        Dim ctl As System.Windows.Forms.Control
        Dim strPrefName As String
        Dim strPrefValue As String
        Dim strPrefTable As String

        For Each ctl In colControls
            If ctl.Tag <> "" Then
                If LCase(ctl.Tag.ToString).Contains("setting;") Then
                    'Lies Tag und ersetze alles bis zum ersten ";" inkl. mit "" und setze alles auf GROSSBUCHSTABEN
                    strPrefName = UCase(ctl.Tag.ToString).Replace("SETTING;", "")
                    If strPrefName.Contains(";") Then
                        strPrefTable = strPrefName.Split(";"c)(0)
                    Else
                        strPrefTable = strPrefName
                    End If
                    'Hole den Wert aus dem Control und schreibe ihn in die Settings
                    strPrefValue = Me.getPreferenceValueFromControl(ctl)
                    ' An empty value is not written, so clearing a TextBox leaves the stored value
                    ' unchanged.
                    If strPrefValue <> "" And strPrefTable <> "" Then
                        Me.SetCustomProperty(strPrefTable, strPrefValue, Connection)
                    End If

                End If
            End If
        Next

    End Sub

    Private Sub setPreferenceToControl(ByRef ctl As Object, value As Object)
        ' TypeName gives the exact runtime class name, so controls derived from TextBox, CheckBox
        ' or ComboBox fall through and are left untouched.
        Select Case UCase(TypeName(ctl))
            Case "TEXTBOX"
                ctl.Text = value.ToString
            Case "CHECKBOX"
                ' Stored values are "0" or "-1", because CInt(True) is -1 in VB, and CBool reads
                ' both back.
                ctl.Checked = CBool(clsBaseFunctions.nz(CStr(value), "0"))
            Case "COMBOBOX"
                ctl.SelectedIndex = CInt(value)
        End Select
    End Sub

    Private Function getPreferenceValueFromControl(ByRef ctl As Object) As String
        Select Case UCase(TypeName(ctl))
            Case "TEXTBOX"
                Return ctl.Text
            Case "CHECKBOX"
                Return CStr(CInt(ctl.Checked))
            Case "COMBOBOX"
                Return CStr(ctl.SelectedIndex)
        End Select
        Return ""
    End Function

#End Region

#Region "DB-Version"
    Public Function getDBVersion(ByRef objCon As SQLiteConnection) As Integer
        Return CInt(Me.GetCustomProperty("DBVERSION", "1000", objCon).Replace(".", ""))
    End Function

#End Region

End Class
