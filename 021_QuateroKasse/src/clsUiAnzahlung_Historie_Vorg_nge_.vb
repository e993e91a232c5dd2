' Loads the process list for the current reservation number of the owning clsUiAnzahlung_Historie
' and holds it as a DataTable. The setter raises change notifications through that history object
' for this table and for objAnzahlungGefunden.
Option Explicit On


Imports Quatero.Basis.Datentypen

Public Class clsUIAnzahlung_Historie_Vorgänge

    Private objHistorie As clsUiAnzahlung_Historie
    ''' <summary>
    ''' Declared as Object, so Get_VorgängeFromAnzahlung is resolved late-bound at run time.
    ''' </summary>
    Private objAnzahlungDaten_Vorgänge As Object


    Private m_dtGefundeneAnzahlung_Vorgänge As DataTable
    Public Property dtGefundeneAnzahlung_Vorgänge() As DataTable
        Get
            Return m_dtGefundeneAnzahlung_Vorgänge
        End Get
        Set(ByVal value As DataTable)
            m_dtGefundeneAnzahlung_Vorgänge = value
            objHistorie.PropertyChanged("dtGefundeneAnzahlung_Vorgänge")
            objHistorie.PropertyChanged("objAnzahlungGefunden")
        End Set
    End Property

    Public Sub Anzahlung_VorgängeAnzeigen()
        ' An empty reservation number skips the query and leaves the previous table unchanged.
        If Not UtilString.IsStringLeer(objHistorie.AktReservierungsNummer) Then
            dtGefundeneAnzahlung_Vorgänge = objAnzahlungDaten_Vorgänge.Get_VorgängeFromAnzahlung(objHistorie.AktReservierungsNummer)
        End If
    End Sub


    Public Sub New(ByVal objHistorie As clsUiAnzahlung_Historie)
        objAnzahlungDaten_Vorgänge = New Daten.clsDaten_Vorgänge

        Me.objHistorie = objHistorie
        objAnzahlungDaten_Vorgänge = New Daten.clsDaten_Vorgänge
    End Sub

End Class
