' Declares a public class with no members, so its instances hold no state and offer only what
' Object provides.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.CFG
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.CFG.Basis

Public Class ZeitErfMonatsabschluss

End Class
