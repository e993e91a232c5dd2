Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datenbank

''' <summary>
''' A detail pane of the customer service tree that lists the rows of one tree element in a grid
''' and saves what is changed there. The panes for due dates, readings, links, contracts,
''' checklists and positions are built on it.
''' </summary>
Public MustInherit Class KDDetailListe
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDDetailForm, IKDDetailFormBase

    Protected WithEvents grdDaten As New DataGridView With {.Dock = DockStyle.Fill, .Name = "grdDaten"}
    Private _SqlRe As SqlConnectResult
    Private _Tabelle, _Schlüssel As String

    Public Property MainForm As IBaumMainForm Implements IKDDetailForm.MainForm
    Public Property KDBaum As KDBaumProvider Implements IKDDetailForm.KDBaum
    ''' <summary>The tree element whose rows are shown.</summary>
    Public Property KDBaumObject As Allgemein.KDBaum

    Protected Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MainForm = nMainForm
        KDBaum = nKDBaum
        FormBorderStyle = FormBorderStyle.None
        Controls.Add(grdDaten)
    End Sub

    ''' <summary>
    ''' Saves the rows shown so far, then shows those of the table whose key column holds the
    ''' value; new rows get that value. Neu reads them again even for the same element.
    ''' </summary>
    Protected Sub Anzeigen(ByVal nKDBaumObject As Allgemein.KDBaum, ByVal Tabelle As String, ByVal Schlüssel As String, ByVal Wert As Integer, ByVal Neu As Boolean)
        If Not Neu AndAlso nKDBaumObject Is KDBaumObject AndAlso _SqlRe IsNot Nothing Then Return
        Speichern()
        KDBaumObject = nKDBaumObject
        _Tabelle = Tabelle
        _Schlüssel = Schlüssel
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT * FROM [" & Tabelle & "] WHERE [" & Schlüssel & "]=@Wert"
        Cmd.Parameters.AddWithValue("@Wert", Wert)
        _SqlRe = KDConnect.SqlConnector.GetDataEdit(Cmd)
        If _SqlRe Is Nothing Then Return
        _SqlRe.DataTable.Columns(Schlüssel).DefaultValue = Wert
        grdDaten.DataSource = _SqlRe.DataTable
        grdDaten.Columns(Schlüssel).Visible = False
    End Sub

    Public Sub Speichern() Implements IKDDetailForm.Speichern, IKDDetailFormBase.Speichern
        If _SqlRe Is Nothing Then Return
        grdDaten.EndEdit()
        _SqlRe.SaveChanges()
    End Sub

    Public Sub RefreshAfterCancel() Implements IKDDetailFormBase.RefreshAfterCancel
        If _SqlRe Is Nothing Then Return
        _SqlRe.DataTable.RejectChanges()
    End Sub

End Class

''' <summary>The due dates of an installation.</summary>
Public Class KDDetailFälligkeiten
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowFälligkeiten(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_Fälligkeiten", "BaumID", nKDBaumObject.BaumID, Neu)
    End Sub
End Class

''' <summary>The readings of an installation.</summary>
Public Class KDDetailMesswerte
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowMesswerte(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_Meßwerte", "BaumID", nKDBaumObject.BaumID, Neu)
    End Sub
End Class

''' <summary>The links of a tree element.</summary>
Public Class KDDetailHyperlinks
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowHyperlinks(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_Hyperlinks", "BaumID", nKDBaumObject.BaumID, Neu)
    End Sub
End Class

''' <summary>The service contract of the element.</summary>
Public Class KDDetailVertrag
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowVertrag(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_Vertraege", "VertragsID", nKDBaumObject.ObjektID, Neu)
    End Sub
End Class

''' <summary>The objects of a checklist.</summary>
Public Class KDDetailChecklisten
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowCheckliste(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_CheckListenObjekte", "CheckListenID", nKDBaumObject.ObjektID, Neu)
    End Sub
End Class

''' <summary>The positions of an individual checklist.</summary>
Public Class KDDetailIndividChecklisten
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowCheckliste(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_IndiChecklistenPositionen", "KopfID", nKDBaumObject.ObjektID, Neu)
    End Sub
End Class

''' <summary>The article positions of an installation.</summary>
Public Class KDDetailPositionen
    Inherits KDDetailListe
    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        MyBase.New(nMainForm, nKDBaum)
    End Sub
    Public Sub ShowPositionen(ByVal nKDBaumObject As Allgemein.KDBaum, Optional ByVal Neu As Boolean = False)
        Anzeigen(nKDBaumObject, "KD_Positionen", "KopfID", nKDBaumObject.ObjektID, Neu)
    End Sub
End Class
