' Builds a view whose DataContext is a model holding fixed choice lists for combo boxes. At
' construction it also loads two editable queries on Artikel_BestellAbbruch_Kopf, one with and one
' without the WeitereOptionen column.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ArtikelBestellAbbruchView
    Inherits VorgabeViewControl

    Dim objAbbuchung As SqlConnectResult
    Dim objAuswahl As SqlConnectResult

    Sub New()
        InitializeComponent()

        ' The model is set before the queries run, so bindings to the choice lists resolve
        ' whatever the two query results hold.
        DataContext = New ModelArtikelBestellAbbruch

        objAbbuchung = SQLConnect.GetDataEdit("SELECT ID, Beschreibung, WeitereOptionen FROM Artikel_BestellAbbruch_Kopf")
        objAuswahl = SQLConnect.GetDataEdit("SELECT ID, Beschreibung FROM [Artikel_BestellAbbruch_Kopf]")

    End Sub

End Class

''' <summary>
''' Holds two three-entry lists, each pairing a display label in Bezeichnung with a string key in ID
''' from "1" to "3".
''' </summary>
Public Class ModelArtikelBestellAbbruch
    Inherits ViewModelNotifyPropertyChanged

    'alternative für combobox. list objekt anlegen mit bezeichnung und ID
    Property Reservierungen As New List(Of TestObjekt) From {
        New TestObjekt() With {.Bezeichnung = "vorhanden", .ID = "1"},
        New TestObjekt() With {.Bezeichnung = "nicht vorhanden", .ID = "2"},
        New TestObjekt() With {.Bezeichnung = "egal", .ID = "3"}
    }

    ''' <summary>
    ''' Uses the same ID scheme as Reservierungen, where "3" (egal) stands for no preference in both
    ''' lists.
    ''' </summary>
    Property Verlagsaussliergerung As New List(Of TestObjekt) From {
    New TestObjekt() With {.Bezeichnung = "Ja", .ID = "1"},
    New TestObjekt() With {.Bezeichnung = "Nein", .ID = "2"},
    New TestObjekt() With {.Bezeichnung = "egal", .ID = "3"}
    }

End Class
