' Loads the transactions recorded for the voucher number held by a history object and exposes them
' as a DataTable. Assigning the table raises change notifications on that history object, so the
' history object must be supplied through the constructor before any lookup runs.
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten

Public Class clsUIGutschein_Historie_Vorgänge

    Private m_dtGefundeneGutscheine_Vorgänge As DataTable


    Private WithEvents objHistorie As clsUiGutschein_Historie
    Private WithEvents objGutscheinDaten_Vorgänge As New clsDaten_Vorgänge
    Public Property dtGefundeneGutscheine_Vorgänge As DataTable
        Get
            Return m_dtGefundeneGutscheine_Vorgänge
        End Get
        Set(value As DataTable)
            m_dtGefundeneGutscheine_Vorgänge = value
            ' Both notifications fire on every assignment, including when the table is cleared to
            ' Nothing.
            objHistorie.propertychanged("dtGefundeneGutscheine_Vorgänge")
            objHistorie.propertychanged("objGutscheinGefunden")
        End Set
    End Property


    Public Sub GS_VorgängeAnzeigen()
        ' An empty voucher number clears the result instead of querying the data layer.
        If UtilInt.NumLeer(objHistorie.gsNummer) Then
            dtGefundeneGutscheine_Vorgänge = Nothing
        Else
            dtGefundeneGutscheine_Vorgänge = objGutscheinDaten_Vorgänge.Get_VorgängeFromGutschein(objHistorie.gsNummer)

        End If

    End Sub


    Public Sub New(ByVal objHistorie As clsUiGutschein_Historie)
        MyBase.New()
        ' Both the property setter and GS_VorgängeAnzeigen dereference this reference.
        Me.objHistorie = objHistorie
        objGutscheinDaten_Vorgänge = New clsDaten_Vorgänge
    End Sub
End Class
