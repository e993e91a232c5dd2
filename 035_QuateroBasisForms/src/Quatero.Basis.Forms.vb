''' <summary>
''' Drives the external RTF editor through a late-bound COM object, and holds a dialog helper for
''' choosing one option. The constructor creates the editor, opens its database connections and sets
''' its flags. OpenEditor then hands over the text and a callback wrapper, and blocks until the
''' editor is no longer active. WaehleOption fills an option form, shows it modally and turns the
''' dialog result into an option number.
''' </summary>
Public Class EvrovanTextRTFEditor


    ' ================================================================================================================================================
    ' WinEvrovan V 2.0 Editor Schnittstelle zum RTF-Editor
    Private _Editor As Object
    Private _EditorSetTextCallback As ComKlassen.EvrovanTextRTFEditorComCls.DelTextRTFEditorSetTextCallback

    Public Sub New()

        Try
            ' The object is created by its ProgID and used late-bound, so all later member calls
            ' are resolved only at run time.
            _Editor = CreateObject("sykaedit.Application")

            ' The connections are opened before the editor flags are set. Any failure in the
            ' constructor only shows a message and leaves _Editor as it was at that moment.
            SetSQLGruppenEVROVANUtil()

            _Editor.Ausschreibender = True
            _Editor.MitKonvertierung = True
        Catch ex As Exception
            MsgBox("Editor 'sykaedit.Application' konnte nicht geöffnet werden." & vbCrLf & vbCrLf & _
                   "Details: " & ex.Message)
        End Try
    End Sub


    Private Sub SetSQLGruppenEVROVANUtil()

        Dim StrConnect As String
        Dim NetConnectstr As String

        StrConnect = Registry.RegistryStr.GetSetting(Registry.RegistrySection.Section_DB, "ODBC_Connect")

        NetConnectstr = Datenbank.SqlHilf.GetSQLADOString(StrConnect)

        ' With this in place, an error in one OpenConnection call does not stop the other
        ' connections from being opened.
        On Error Resume Next

        _Editor.ConnectList.SQLGruppe_DB_OpenConnection(3, NetConnectstr)
        _Editor.ConnectList.SQLGruppe_DB_OpenConnection(4, NetConnectstr)
        _Editor.ConnectList.SQLGruppe_DB_OpenConnection(18, NetConnectstr)

    End Sub


    ''' <summary>
    ''' The callback must be assigned before this call, because it is copied into the wrapper here.
    ''' The loop checks Active every 100 ms and blocks the calling thread until the editor reports
    ''' it is inactive.
    ''' </summary>
    Public Sub OpenEditor(ByVal Text As String)

        Dim objEditor As New Basis.ComKlassen.EvrovanTextRTFEditorComCls()

        objEditor.EditorSetTextCallback = EditorSetTextCallback

        _Editor.Text = Text
        _Editor.ParentForm = objEditor

        _Editor.ReinerText = True


        While _Editor.Active
            System.Threading.Thread.Sleep(100)
        End While

    End Sub


    Public Property EditorSetTextCallback() As ComKlassen.EvrovanTextRTFEditorComCls.DelTextRTFEditorSetTextCallback
        Get
            Return _EditorSetTextCallback
        End Get
        Set(ByVal value As ComKlassen.EvrovanTextRTFEditorComCls.DelTextRTFEditorSetTextCallback)
            _EditorSetTextCallback = value
        End Set
    End Property
    ' ================================================================================================================================================


End Class



Module AllgFormulare

#Region " Entscheidungsbox "

''' <summary>
''' Results above 100 encode the chosen option: a dialog result of 102 returns 2. Any other result
''' returns -1.
''' </summary>
Public Function WaehleOption(ByVal FormCaption As String, ByVal OptionsCaption As String, ByVal DefaultSelection As Integer, ByVal ParamArray OptionsList() As String) As Integer
Dim neueBox As New frmWähleOption
Dim ColOptions As New Collection

Dim intCounter As Integer
Dim objRueckgabe As System.Windows.Forms.DialogResult

neueBox.Text = FormCaption
neueBox.SetBeschreibung(OptionsCaption)

' An empty OptionsList has UBound -1, so no option is added.
For intCounter = 0 To UBound(OptionsList)
neueBox.AddOption(OptionsList(intCounter))
Next

objRueckgabe = neueBox.ShowDialog()
intCounter = objRueckgabe

If intCounter > 100 Then
Return intCounter - 100
Else
Return -1
End If
End Function

#End Region

End Module
