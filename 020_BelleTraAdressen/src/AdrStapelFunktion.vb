Imports System.Data.SqlClient

''' <summary>
''' A function form of the batch window built in code: a row of buttons over an optional choice.
''' It works on the addresses picked in the preview (AdrAuswahlStapel of this computer, Auswahl=1).
''' </summary>
Public MustInherit Class AdrStapelFunktion
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrStapelForm

    Protected m_AdrStapelOption As AdrStapelOption
    Protected ReadOnly pnlFunktion As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .Name = "pnlFunktion"}

    Protected Sub New()
        MyBase.New()
        Controls.Add(pnlFunktion)
    End Sub

    Public Sub SetAnsicht(ByVal nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
        m_AdrStapelOption = nAdrStapelOption
        LoadFormular()
    End Sub

    Protected Overridable Sub LoadFormular()
    End Sub

    Protected Function NeuerButton(ByVal Text As String, ByVal Aktion As Action) As Button
        Dim btn As New Button With {.Text = Text, .AutoSize = True, .Name = "btn" & Text.Replace(" ", "")}
        AddHandler btn.Click, Sub() Aktion()
        pnlFunktion.Controls.Add(btn)
        Return btn
    End Function

    ''' <summary>Stores the preview's choice, then returns Nummer and Gruppe of the picked addresses.</summary>
    Protected Function GewaehlteAdressen() As DataTable
        If m_AdrStapelOption.FormStapelParent IsNot Nothing Then m_AdrStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        Dim cmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT Nummer, Gruppe FROM AdrAuswahlStapel WHERE Auswahl=1 AND RechnerId=@RechnerId ORDER BY Nummer"
        cmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
        Return AdrConnect.SqlConnector.GetData(cmd)
    End Function

    ''' <summary>Reads the preview again after the batch changed.</summary>
    Protected Sub VorschauAktualisieren()
        Dim Vorschau = TryCast(m_AdrStapelOption.FormStapelParent?.SubFormHolder1.SubForm, AdrStapelEingrVorschau)
        If Vorschau IsNot Nothing Then Vorschau.ShowData(True)
    End Sub

End Class
