' Sets up the database records a print form type needs and exposes that setup through COM. The
' shared table check makes sure a form-type row, a form row for one template number and default
' printer-tray rows exist. It reads each table first and then inserts, updates or leaves it alone.
' The CreateFormularTyp overloads all forward to clsFormulartypDesignVarsFields.CreateFormularTyp;
' where a shorter overload omits them, they supply an empty file-name variable array,
' no-restriction flags and re-saving of design variables. CopyFormVorlage copies a template by
' giving the form table first and the tray table second the same source and target numbers.
Option Compare Text

Imports quatero.Basis
Imports System.Data.SqlClient
Imports quatero.Basis.Sql
Imports quatero.Projektauftrag.Datenzugriff
Imports quatero.Projektauftrag.Datenzugriff.SkSQL
Imports quatero.Projekt.Datenzugriff
Imports quatero.Regieauftrag.Datenzugriff

''' <summary>
''' ComClass registers these three GUIDs as the class, interface and event identifiers for COM, so
''' changing any of them breaks clients bound to the old registration.
''' </summary>
<ComClass(clsCreateFormulartyp.ClassId, clsCreateFormulartyp.InterfaceId, clsCreateFormulartyp.EventsId)> _
Public Class clsCreateFormulartyp

#Region "GUIDs"

    Public Const ClassId As String = "3307bfa2-a859-48ac-8f72-66e2d9657325"
    Public Const InterfaceId As String = "23b67c9a-ecf7-4d1c-a088-6b95f5f90724"
    Public Const EventsId As String = "8709ab40-f37a-4981-8b2d-559c1708b6cb"
#End Region

    ''' <summary>
    ''' COM creation needs a public constructor without parameters; it does nothing beyond the base
    ''' constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' All three tables are read before anything is written, and each write happens only when a row
    ''' is missing or differs, so calling again with the same arguments changes nothing. Existing
    ''' tray rows are never edited or completed, whatever they contain.
    ''' </summary>
    Public Shared Sub CreateFormulartyp_TabellenPruefen(ByVal FormNummer As Integer, ByVal FormularBezeichnung As String, ByVal VorlageNr As Integer, ByVal VorlageBez As String, ByVal FormatDatei As String)

        Dim fn As Integer = FormNummer

        Dim adpTypen As New tblDruck_FormulartypenTableAdapters.Druck_FormulartypenTableAdapter
        Dim tblTypen As tblDruck_Formulartypen.Druck_FormulartypenDataTable = adpTypen.GetDataBy(fn)

        Dim adpFormular As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
        Dim tblFormular As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable = adpFormular.GetDataByFormVorlageNr(fn, VorlageNr)
        Dim adpSchacht As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter
        Dim tblSchacht As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable = adpSchacht.GetDataBy("$GLOBAL$", fn, VorlageNr)

        ' Under Option Compare Text the <> tests below ignore case, so a name that differs only in
        ' letter case triggers no update. A missing type row is created with flags 56 and an empty
        ' third column, and only the first existing row is checked.
        If tblTypen.Rows.Count = 0 Then
            tblTypen.AddDruck_FormulartypenRow(fn, FormularBezeichnung, "", True, 56)
        Else
            Dim rowTyp As tblDruck_Formulartypen.Druck_FormulartypenRow = CType(tblTypen.Rows(0), tblDruck_Formulartypen.Druck_FormulartypenRow)
            If rowTyp.Flags <> 56 OrElse rowTyp.Bezeichnung <> FormularBezeichnung Then
                rowTyp.BeginEdit()
                rowTyp.Flags = 56
                rowTyp.Bezeichnung = FormularBezeichnung
                rowTyp.EndEdit()
            End If
        End If
        ' One Update writes either the newly added row or the edited row; if neither happened it
        ' has nothing to send.
        adpTypen.Update(tblTypen)

        If tblFormular.Rows.Count = 0 Then
            ' The file name is stored under the fixed prefix, so a FormatDatei of A.lst becomes
            ' $Daten$FORMULAR\A.lst; for an existing row only VorlagenBez is brought in line and
            ' the stored path is kept.
            adpFormular.InsertFormTyp(VorlageNr, fn, "$Daten$FORMULAR\" + FormatDatei, "", "", 1, 2, VorlageBez, 0, "", "", "")
        Else
            Dim rowFormular As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow = CType(tblFormular.Rows(0), tblAuftrag_Formular_Neu.Auftrag_Formular_NeuRow)
            If rowFormular.VorlagenBez <> VorlageBez Then
                rowFormular.BeginEdit()
                rowFormular.VorlagenBez = VorlageBez
                rowFormular.EndEdit()
                adpFormular.Update(tblFormular)
            End If
        End If

        ' Tray rows are keyed by $GLOBAL$, form number and template number; when none exist, two
        ' are added that differ only in the pair 1/1 versus 2/99999.
        If tblSchacht.Rows.Count = 0 Then
            adpSchacht.InsertQuery("$GLOBAL$", VorlageNr, fn, 1, 99, 1, 1, "Standard", "Standard", 0, False, False)
            adpSchacht.InsertQuery("$GLOBAL$", VorlageNr, fn, 1, 99, 2, 99999, "Standard", "Standard", 0, False, False)
        End If


    End Sub

    ''' <summary>
    ''' Passes every argument through unchanged; the optional parameters give the same defaults the
    ''' shorter overloads hard-code.
    ''' </summary>
    Public Sub CreateFormularTyp(ByVal Con As SqlClient.SqlConnection, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal BerichtArt As Integer, ByVal FormatDatei As String, ByVal FormBezeichnung As String, ByVal Beschreibung As String, ByVal VorlagenBez As String, ByVal KopfDaten As System.Data.DataSet, ByVal DetailDaten As System.Data.DataSet, ByVal VariablenFürDateinameErzeugung() As String, Optional ByVal Flags As clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags = clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.KeineEinschränkungen, Optional ByVal DesignVariablenNeuSpeichern As Boolean = True)
        clsFormulartypDesignVarsFields.CreateFormularTyp(Con, FormNummer, VorlageNr, BerichtArt, FormatDatei, FormBezeichnung, Beschreibung, VorlagenBez, KopfDaten, DetailDaten, VariablenFürDateinameErzeugung, Flags, DesignVariablenNeuSpeichern)
    End Sub

    ''' <summary>
    ''' Form rows are copied before tray rows; an empty target file name and description are passed
    ''' on as they are.
    ''' </summary>
    Public Sub CopyFormVorlage(ByVal Con As SqlConnection, ByVal FormNummer As Integer, ByVal QuellVorlageNr As Integer, ByVal ZielVorlageNr As Integer, Optional ByVal ZielFormatDatei As String = "", Optional ByVal ZielVorlageBez As String = "")
        tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable.CopyFormVorlage(Con, FormNummer, QuellVorlageNr, ZielVorlageNr, ZielFormatDatei, ZielVorlageBez)
        tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable.CopyFormVorlage(Con, FormNummer, QuellVorlageNr, ZielVorlageNr)

    End Sub

    ''' <summary>
    ''' Same as the full overload with an empty array of file-name variables.
    ''' </summary>
    Public Sub CreateFormularTyp(ByVal Con As SqlClient.SqlConnection, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal BerichtArt As Integer, ByVal FormatDatei As String, ByVal FormBezeichnung As String, ByVal Beschreibung As String, ByVal VorlagenBez As String, ByVal KopfDaten As System.Data.DataSet, ByVal DetailDaten As System.Data.DataSet, ByVal Flags As clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags, ByVal DesignVariablenNeuSpeichern As Boolean)
        clsFormulartypDesignVarsFields.CreateFormularTyp(Con, FormNummer, VorlageNr, BerichtArt, FormatDatei, FormBezeichnung, Beschreibung, VorlagenBez, KopfDaten, DetailDaten, New String() {}, Flags, DesignVariablenNeuSpeichern)
    End Sub

    ''' <summary>
    ''' Shortest form: no file-name variables, no editing restrictions, and design variables are
    ''' saved again.
    ''' </summary>
    Public Sub CreateFormularTyp(ByVal Con As SqlClient.SqlConnection, ByVal FormNummer As Integer, ByVal VorlageNr As Integer, ByVal BerichtArt As Integer, ByVal FormatDatei As String, ByVal FormBezeichnung As String, ByVal Beschreibung As String, ByVal VorlagenBez As String, ByVal KopfDaten As System.Data.DataSet, ByVal DetailDaten As System.Data.DataSet)
        clsFormulartypDesignVarsFields.CreateFormularTyp(Con, FormNummer, VorlageNr, BerichtArt, FormatDatei, FormBezeichnung, Beschreibung, VorlagenBez, KopfDaten, DetailDaten, New String() {}, clsFormulartypDesignVarsFields.TypVorlagenBearbeitungsFlags.KeineEinschränkungen, True)

    End Sub

    Public Sub CopyVorlage(ByVal Con As SqlClient.SqlConnection, ByVal FormNummer As Integer, ByVal QuellVorlageNr As Integer, ByVal ZielVorlageNr As Integer, Optional ByVal ZielFormatDatei As String = "", Optional ByVal ZielVorlageBez As String = "")
        Dim lCmd As New SqlCommand
        Dim tblF As DataSet = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.OpenDataset(Con, "SELECT FormStatus FROM Auftrag_Formular_Neu WHERE FormNummer=" & ZielVorlageNr & " AND FormStatus=" & FormNummer)
        If tblF.Tables(0).Rows.Count = 0 Then
            lCmd.Connection = Con
            lCmd.CommandType = CommandType.Text
            lCmd.CommandText = ""
        End If

    End Sub

End Class
