' Wraps one down-payment row for the history view and adds address data looked up from the row's
' address number and group. Each read of Adresse or SuchName builds and loads a fresh address
' object, so the lookup runs again on every access.
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Public Class clsDaten_Anzahlung_Historie_Row
    Inherits clsDaten_Anzahlungen_Row_Definition

    Public ReadOnly Property Adresse As Adresse
        Get
            Dim objAdresse As New Adresse(AdrNummer, AdrGruppe, EingrenzungSuche.Keine)
            objAdresse.Nachlesen()
            PropertyChanged("Adresse")
            Return objAdresse
        End Get
    End Property

    Public ReadOnly Property SuchName As String
        Get
            ' When NumLeer treats the address number as empty, no lookup is made and an empty name
            ' is returned.
            If UtilInt.NumLeer(AdrNummer) = False Then
                Dim objAdresse As New Adresse(AdrNummer, AdrGruppe, EingrenzungSuche.Keine)
                objAdresse.Nachlesen()
                Return UtilString.NZ(objAdresse.SuchName)
            Else
                Return ""
            End If
        End Get
    End Property


    Public Sub New(ByVal R As Kasse_Anzahlungen.Kasse_AnzahlungenRow)
        MyBase.New(R)
        Row = R
    End Sub
End Class
