' Edits three settings rows of DebiVerw_Mahnung_Einstellung, one per Mahnstufe, each holding
' Karenztage, Gebuehren and Zinsen, together with a stored template number for ctlVorlageAuswahl.
' The constructor runs LoadFormular, which fills the text boxes from the table. If the table has
' fewer than three rows, LoadFormular shows default values instead and rebuilds the table with
' DummyEinstellungenEinfügen. When the form closes, Speichern writes the boxes back only if
' VorgabeFormSaveValues is set. Zinsen is stored as a fraction and shown as a percentage.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

Public Class DebiVerwMahneinstellungen
    Private InitVorlagen As Boolean = False
    ''' <summary>
    ''' The designer assigns this constant to ctlVorlageAuswahl.evrovanFormNummer.
    ''' </summary>
    Private Const DRKE_MAHNUNG As Integer = 130

    '********************************************************************************************************************************
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()
    End Sub
    '********************************************************************************************************************************
    Private Sub DebiVerwMahneinstellungen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' If VorgabeFormSaveValues is false, closing the form discards every edit, including the
    ''' template choice.
    ''' </summary>
    Private Sub DebiVerwMahneinstellungen_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If VorgabeFormSaveValues Then
            Speichern()

        End If
    End Sub


    '********************************************************************************************************************************
    Sub LoadFormular()
        ' Vorlagen initialisieren
        ctlVorlageAuswahl.evrovanDatenpfad = Basis.App.ProgPfad.DatenPfad
        ctlVorlageAuswahl.evrovanLokalerPfad = Basis.APP.ProgPfad.LokalerPfad
        ' The template number is read under the same key "DebiVerwMahnVorlage" that Speichern
        ' writes back.
        ctlVorlageAuswahl.evrovanVorlageNr = VorgabeInt.GetVorgabewert("DebiVerwMahnVorlage")


        Dim VTbl As DataTable = DebiConnect.SqlConnector.GetData("SELECT * FROM DebiVerw_Mahnung_Einstellung ")

        ' A missing table or fewer than three rows counts as uninitialised. The boxes get 10 days,
        ' 0 fees and 0 interest each, and the table is then rewritten so that a later Speichern
        ' has rows to update.
        If VTbl Is Nothing OrElse VTbl.Rows.Count < 3 Then
            txtKrenztage_1.Text = 10
            txtKrenztage_2.Text = 10
            txtKrenztage_3.Text = 10

            txtGebühren_1.EvrovanText = 0
            txtGebühren_2.EvrovanText = 0
            txtGebühren_3.EvrovanText = 0

            txtZinsen_1.EvrovanText = 0
            txtZinsen_2.EvrovanText = 0
            txtZinsen_3.EvrovanText = 0

            DummyEinstellungenEinfügen()
        Else
            ' Rows are matched by their position in the result, so row 0 fills the _1 fields, row
            ' 1 the _2 fields and row 2 the _3 fields. Rows beyond the third are ignored.
            txtKrenztage_1.Text = UtilInt.NZ(VTbl.Rows(0).Item("Karenztage"))
            txtKrenztage_2.Text = UtilInt.NZ(VTbl.Rows(1).Item("Karenztage"))
            txtKrenztage_3.Text = UtilInt.NZ(VTbl.Rows(2).Item("Karenztage"))

            txtGebühren_1.EvrovanText = UtilDouble.NZ(VTbl.Rows(0).Item("Gebuehren"))
            txtGebühren_2.EvrovanText = UtilDouble.NZ(VTbl.Rows(1).Item("Gebuehren"))
            txtGebühren_3.EvrovanText = UtilDouble.NZ(VTbl.Rows(2).Item("Gebuehren"))

            ' Zinsen is stored as a fraction and displayed as a percentage. For example, a stored
            ' 0.05 shows as 5.
            txtZinsen_1.EvrovanText = UtilDouble.NZ(VTbl.Rows(0).Item("Zinsen")) * 100
            txtZinsen_2.EvrovanText = UtilDouble.NZ(VTbl.Rows(1).Item("Zinsen")) * 100
            txtZinsen_3.EvrovanText = UtilDouble.NZ(VTbl.Rows(2).Item("Zinsen")) * 100
        End If

    End Sub
    '********************************************************************************************************************************
    Private Sub Speichern()
        Dim SqlCmd As New SqlClient.SqlCommand
        SqlCmd.Connection = DebiConnect.SqlConnector.GetSqlCon

        ' The statement is UPDATE only, so a Mahnstufe with no existing row is silently not
        ' written. LoadFormular creates the rows when fewer than three exist.
        SqlCmd.CommandText = "UPDATE DebiVerw_Mahnung_Einstellung SET Karenztage=@Karenztage, Gebuehren=@Gebuehren, Zinsen=@Zinsen WHERE Mahnstufe=@Mahnstufe"

        SqlCmd.Parameters.AddWithValue("@Karenztage", Basis.Datentypen.UtilInt.NZ(txtKrenztage_1.Text))
        SqlCmd.Parameters.AddWithValue("@Gebuehren", Basis.Datentypen.UtilDouble.NZ(txtGebühren_1.Text))
        ' The percentage entered is divided by 100 to get back the stored fraction. For example, 5
        ' is stored as 0.05.
        SqlCmd.Parameters.AddWithValue("@Zinsen", Basis.Datentypen.UtilDouble.NZ(txtZinsen_1.Text) / 100)

        SqlCmd.Parameters.AddWithValue("@Mahnstufe", 1)
        SqlCmd.ExecuteNonQuery()

        ' One command is reused for all three levels. Clearing the parameters keeps exactly one
        ' value for each name before the next execution.
        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue("@Karenztage", Basis.Datentypen.UtilInt.NZ(txtKrenztage_2.Text))
        SqlCmd.Parameters.AddWithValue("@Gebuehren", Basis.Datentypen.UtilDouble.NZ(txtGebühren_2.Text))
        SqlCmd.Parameters.AddWithValue("@Zinsen", Basis.Datentypen.UtilDouble.NZ(txtZinsen_2.Text) / 100)

        SqlCmd.Parameters.AddWithValue("@Mahnstufe", 2)
        SqlCmd.ExecuteNonQuery()

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue("@Karenztage", Basis.Datentypen.UtilInt.NZ(txtKrenztage_3.Text))
        SqlCmd.Parameters.AddWithValue("@Gebuehren", Basis.Datentypen.UtilDouble.NZ(txtGebühren_3.Text))
        SqlCmd.Parameters.AddWithValue("@Zinsen", Basis.Datentypen.UtilDouble.NZ(txtZinsen_3.Text) / 100)

        SqlCmd.Parameters.AddWithValue("@Mahnstufe", 3)
        SqlCmd.ExecuteNonQuery()

        ' Vorlagennummer speichern
        VorgabeInt.SaveVorgabewert("DebiVerwMahnVorlage", ctlVorlageAuswahl.evrovanVorlageNr)
    End Sub

    '********************************************************************************************************************************
    Private Sub DummyEinstellungenEinfügen()
        Dim SqlCmd As New SqlClient.SqlCommand
        SqlCmd.Connection = DebiConnect.SqlConnector.GetSqlCon

        ' Every existing row is removed first, so the table ends with exactly the three rows
        ' Mahnstufe 1 to 3 and no leftovers from a partial set.
        SqlCmd.CommandText = "DELETE FROM [DebiVerw_Mahnung_Einstellung]"
        SqlCmd.ExecuteNonQuery()

        ' ExtBemerkungDrucken is fixed at 0 for each inserted row and is not touched by Speichern.
        SqlCmd.CommandText = "INSERT INTO [DebiVerw_Mahnung_Einstellung] (Mahnstufe, Karenztage, Gebuehren, Zinsen, ExtBemerkungDrucken) " & _
                             "VALUES(@Mahnstufe, @Karenztage, @Gebuehren, @Zinsen, 0)"

        ' Level 1 gets 10 days, fee 0 and interest 0. Levels 2 and 3 use the same days with fees 3
        ' and 8. These fees differ from the 0 that LoadFormular shows in the boxes at the same
        ' time.
        SqlCmd.Parameters.AddWithValue("@Mahnstufe", 1)
        SqlCmd.Parameters.AddWithValue("@Karenztage", 10)
        SqlCmd.Parameters.AddWithValue("@Gebuehren", 0)
        SqlCmd.Parameters.AddWithValue("@Zinsen", 0)
        SqlCmd.ExecuteNonQuery()

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue("@Mahnstufe", 2)
        SqlCmd.Parameters.AddWithValue("@Karenztage", 10)
        SqlCmd.Parameters.AddWithValue("@Gebuehren", 3)
        SqlCmd.Parameters.AddWithValue("@Zinsen", 0)
        SqlCmd.ExecuteNonQuery()

        SqlCmd.Parameters.Clear()
        SqlCmd.Parameters.AddWithValue("@Mahnstufe", 3)
        SqlCmd.Parameters.AddWithValue("@Karenztage", 10)
        SqlCmd.Parameters.AddWithValue("@Gebuehren", 8)
        SqlCmd.Parameters.AddWithValue("@Zinsen", 0)
        SqlCmd.ExecuteNonQuery()
    End Sub
    

    Private Sub cmbDrkeVorlage_GotFocus(sender As Object, e As System.EventArgs)
        If InitVorlagen = True Then
        End If
    End Sub


End Class
