' Adds a display name, looked up from the address data, to the shared start-key row definition.
Imports Quatero.Kasse.Daten.Kasse_StartTastenTableAdapters
Imports Quatero.Basis.Datentypen
Imports BelleTra.Adressen.Allgemein

Public Class cls_Daten_Kasse_StartTasten_Row_Anzeige
    Inherits cls_Daten_Kasse_StartTasten_Row_Definition

#Region "Properties"

    ''' <summary>
    ''' Each read builds a new Adresse for AdrNummer in the Personal group and reads it back, so
    ''' nothing is cached. An empty AdrNummer gives an empty string.
    ''' </summary>
    Public ReadOnly Property SuchName() As String
        Get
            If UtilInt.NumLeer(AdrNummer) = False Then
                Dim objAdresse As New Adresse(AdrNummer, AdrGruppe.Personal, EingrenzungSuche.Keine)
                Call objAdresse.Nachlesen()
                Return UtilString.NZ(objAdresse.SuchName)
            Else
                Return ""
            End If
        End Get
    End Property


#End Region


#Region "Methods"

    Public Sub New(R As Kasse_StartTasten.Kasse_StartTastenRow, objStartTastenTableAdapter As Kasse_StartTastenTableAdapter)
        MyBase.New(R, objStartTastenTableAdapter)
        Row = R
        Me.objStartTastenTableAdapter = objStartTastenTableAdapter
    End Sub


#End Region

End Class 'cls_Daten_Kasse_StartTasten_Row_Anzeige
