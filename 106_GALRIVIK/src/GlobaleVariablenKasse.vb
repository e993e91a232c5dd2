Option Explicit On
Imports Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.Data.SQLite
''' <summary>
''' Datei für Pfad und globale Verbindungsvariablen zu Dateien oder Datenbanken.
''' </summary>
Public Class GlobaleVariablenKasse
    Inherits GlobaleVariablenSQL


    Private m_Connection As SQLiteConnection

    Sub New(ByRef objDB As Object)
        MyBase.New(objDB)
        ' Assigning Object to clsKundenDB compiles because this file lacks Option Strict. Any
        ' other object type throws InvalidCastException here.
        Dim t As clsKundenDB = objDB
        m_Connection = t.Connection
    End Sub

    Public Sub init()
    End Sub

End Class
