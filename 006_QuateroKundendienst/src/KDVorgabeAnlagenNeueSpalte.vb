' A dialog form for creating a new macro column or editing an existing one, covering caption, type
' from a combo box and length. The caller passes in the existing columns for the duplicate-caption
' check, the mode, and optionally the column being edited. On load the type list is filled first;
' in edit mode the edited column is then copied into the controls and its type is locked. The
' Anlegen button validates the caption, builds or updates NeueMakroSpalte and closes with
' DialogResult OK; any other way of closing yields Cancel.
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein

Public Class KDVorgabeAnlagenNeueSpalte

#Region "Konstruktor"
    Public Sub New()
        ' Create mode with no existing columns, so the duplicate-caption check in CheckColumnName
        ' finds nothing to compare against.
        Me.New(Nothing, AnsichtArtOption.Anlegen)
    End Sub

    Public Sub New(ByVal nCurrentColumns As KDMakroSpalteKeyedByColumnNameCollection, ByVal nAnsichtArt As AnsichtArtOption)
        Me.New(nCurrentColumns, nAnsichtArt, Nothing)
    End Sub

    Public Sub New(ByVal nCurrentColumns As KDMakroSpalteKeyedByColumnNameCollection, ByVal nAnsichtArt As AnsichtArtOption, ByVal nEditColumn As KDMakroSpalte)
        MyBase.New
        InitializeComponent()
        ' All three values are only stored here; the form's Load handler and the button handlers
        ' read them later.
        m_CurrentColumns = nCurrentColumns
        m_AnsichtArt = nAnsichtArt
        m_EditColumn = nEditColumn
    End Sub
#End Region

    ''' <summary>
    ''' Anlegen builds a fresh KDMakroSpalte, while Bearbeiten writes the changes into the passed-in
    ''' m_EditColumn object itself.
    ''' </summary>
    Public Enum AnsichtArtOption
        Anlegen
        Bearbeiten
    End Enum

#Region "Properties"
    ''' <summary>
    ''' The caller reads the result here after the dialog closes. In edit mode it is the same object
    ''' as the edited column, and after the cancel button it is Nothing.
    ''' </summary>
    Public Property NeueMakroSpalte() As KDMakroSpalte
        Get
            Return m_NeueMakroSpalte
        End Get
        Set(ByVal value As KDMakroSpalte)
            m_NeueMakroSpalte = value
        End Set
    End Property
#End Region

#Region "Member"
    Private m_NeueMakroSpalte As KDMakroSpalte
    Private m_CurrentColumns As KDMakroSpalteKeyedByColumnNameCollection
    Private m_AnsichtArt As AnsichtArtOption
    Private m_EditColumn As KDMakroSpalte
    ''' <summary>
    ''' Length shown when txtLänge gained focus. Length validation compares against it and restores
    ''' it when a value is rejected.
    ''' </summary>
    Private m_LastLänge As Integer
#End Region

#Region "Funktionen"

#Region "Control Events"
    Private Sub KDVorgabeAnlagenNeueSpalte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadFormular()
        ' LoadFormular has already run, so the type list exists before LoadMakroSpalte sets
        ' SelectedValue to the edited column's type.
        If (m_AnsichtArt = AnsichtArtOption.Bearbeiten) Then
            Me.Text = "Spalte bearbeiten"
            btnAnlegen.Text = "OK"
            Me.LoadMakroSpalte()
            ' The type cannot be changed in edit mode. SetCmbTypStatus then unlocks the length
            ' field only if the loaded type is Text.
            cmbTyp.Enabled = False
            Me.SetCmbTypStatus()
        End If
    End Sub

    Private Sub KDVorgabeAnlagenNeueSpalte_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing by the window button or by btnAbbrechen leaves no OK result, so the caller
        ' always sees Cancel in those cases.
        If Not (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub LoadFormular()
        ' Builds a semicolon-separated list of value/label pairs, each pair being an enum member's
        ' integer value followed by its name.
        cmbTyp.SetWerteliste( _
                             CInt(KDMakroSpalteTyp.KDMakroSpalteTypOption.Text) & ";" & _
                             KDMakroSpalteTyp.KDMakroSpalteTypOption.Text.ToString & ";" & _
                             CInt(KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl) & ";" & _
                             KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl.ToString & ";" & _
                             CInt(KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl) & ";" & _
                             KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl.ToString & ";" & _
                             CInt(KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl) & ";" & _
                             KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl.ToString & ";" & _
                             CInt(KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl) & ";" & _
                             KDMakroSpalteTyp.KDMakroSpalteTypOption.Zahl.ToString & ";" & _
                             CInt(KDMakroSpalteTyp.KDMakroSpalteTypOption.Text) & ";" & _
                             KDMakroSpalteTyp.KDMakroSpalteTypOption.Text.ToString)
    End Sub

    Private Sub LoadMakroSpalte()
        If Not m_EditColumn Is Nothing Then
            Me.txtÜberschrift.Text = m_EditColumn.Bezeichnung
            If Not m_EditColumn.Typ Is Nothing Then
                Me.cmbTyp.SelectedValue = UtilInt.NZ(m_EditColumn.Typ.Typ)
                Me.txtLänge.Text = UtilString.NZ(m_EditColumn.Typ.Länge)
            End If
        End If
    End Sub

    Private Sub SetMakroSpalte()
        ' When editing, an existing Typ keeps its type option and only its length is taken from
        ' the text box. A type object is created from the combo only if none exists.
        If (m_AnsichtArt = AnsichtArtOption.Bearbeiten) AndAlso Not m_EditColumn Is Nothing Then
            NeueMakroSpalte = m_EditColumn
            If Not NeueMakroSpalte.Typ Is Nothing Then
                NeueMakroSpalte.Typ.Länge = UtilInt.NZ(Me.txtLänge.Text)
            Else
                NeueMakroSpalte.Typ = New KDMakroSpalteTyp(CType(UtilInt.NZ(Me.cmbTyp.SelectedValue), KDMakroSpalteTyp.KDMakroSpalteTypOption), UtilInt.NZ(Me.txtLänge.Text))
            End If
        Else
            ' Also reached in Bearbeiten mode when no edit column was given, so that case behaves
            ' like creating a new column.
            NeueMakroSpalte = New KDMakroSpalte
            NeueMakroSpalte.Typ = New KDMakroSpalteTyp(CType(UtilInt.NZ(Me.cmbTyp.SelectedValue), KDMakroSpalteTyp.KDMakroSpalteTypOption), UtilInt.NZ(Me.txtLänge.Text))
        End If
        NeueMakroSpalte.Bezeichnung = UtilString.NZ(Me.txtÜberschrift.Text)
    End Sub

    ''' <summary>
    ''' Returns False and focuses the caption box if the caption is empty or already used by another
    ''' column. In edit mode a match is accepted only when it is the edited column itself, matched
    ''' by SpaltenNr. For example, editing column 3 and keeping its caption "Name" matches column 3
    ''' and passes, while choosing the caption of column 5 fails.
    ''' </summary>
    Private Function CheckColumnName() As Boolean
        Dim nBez As String = UtilString.NZ(Me.txtÜberschrift.Text)

        If UtilString.IsStringLeer(nBez) Then
            MsgBox("Die Überschrift darf nicht leer sein.", MsgBoxStyle.Exclamation)
            Me.txtÜberschrift.Focus()
            Return False
        End If

        If Not m_CurrentColumns Is Nothing Then
            For Each mp As KDMakroSpalte In m_CurrentColumns
                If Not mp Is Nothing Then
                    If UtilString.NZ(mp.Bezeichnung) = nBez Then
                        Dim checkOK As Boolean = False
                        If (m_AnsichtArt = AnsichtArtOption.Bearbeiten) Then
                            If Not m_EditColumn Is Nothing Then
                                If mp.SpaltenNr = m_EditColumn.SpaltenNr Then
                                    checkOK = True
                                End If
                            End If
                        End If
                        If Not checkOK Then
                            MsgBox("Überschrift wird bereits für diese Anlage verwendet.", MsgBoxStyle.Exclamation)
                            Me.txtÜberschrift.Focus()
                            Return False
                        End If
                    End If
                End If
            Next
        End If

        Return True
    End Function

    Private Sub cmbTyp_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTyp.SelectionChangeCommitted
        Me.SetCmbTypStatus()
    End Sub

    Private Sub SetCmbTypStatus()
        ' Only the Text type allows a length to be entered. All other types make the field
        ' read-only.
        Select Case UtilInt.NZ(Me.cmbTyp.SelectedValue)
            Case KDMakroSpalteTyp.KDMakroSpalteTypOption.Text
                Me.txtLänge.ReadOnly = False
            Case Else
                Me.txtLänge.ReadOnly = True
        End Select
    End Sub

    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click
        ' Validation comes before SetMakroSpalte, so a failed check builds nothing and keeps the
        ' dialog open.
        If Not Me.CheckColumnName() Then Exit Sub
        Me.SetMakroSpalte()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Clearing the result ensures the caller gets Nothing. The FormClosing handler then sets
        ' DialogResult to Cancel.
        Me.NeueMakroSpalte = Nothing
        Me.Close()
    End Sub

    Private Sub txtLänge_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLänge.Enter
        ' Records the length on entry as the baseline for the change handler below.
        m_LastLänge = UtilInt.NZ(Me.txtLänge.Text)
    End Sub

    ''' <summary>
    ''' Rejects lengths outside 0 to 4000, and in edit mode any length smaller than the baseline. A
    ''' rejected value is replaced with the baseline. For example, with a baseline of 50 in edit
    ''' mode, 30 is reset to 50, and 5000 is reset in either mode. The baseline is not updated by
    ''' accepted values.
    ''' </summary>
    Private Sub txtLänge_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLänge.TextDurchEingabeGeaendert
        Dim newlength As Integer = UtilInt.NZ(Me.txtLänge.Text)
        If Not (newlength = m_LastLänge) Then
            If (newlength < 0) OrElse (newlength > 4000) Then
                MsgBox("Der Wert muss zwischen 0 und 4000 liegen!", MsgBoxStyle.Exclamation, "Hinweis")
                Me.txtLänge.Text = CStr(m_LastLänge)
                Me.txtLänge.Focus()
            Else
                If (m_AnsichtArt = AnsichtArtOption.Bearbeiten) Then
                    If (newlength < m_LastLänge) Then
                        MsgBox("Die neue Länge muss größer als der vorherige Wert sein, da sont Daten verloren gehen könnten!", MsgBoxStyle.Exclamation, "Hinweis")
                        Me.txtLänge.Text = CStr(m_LastLänge)
                        Me.txtLänge.Focus()
                    End If
                End If

            End If
        End If
    End Sub
#End Region

#End Region

End Class
