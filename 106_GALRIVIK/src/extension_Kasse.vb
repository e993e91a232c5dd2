Option Explicit On
Imports Microsoft.VisualBasic
''' <summary>
''' Erweiterung für andere Programmteile.
''' e.g. bei Verkauf eines Artikel vom Artikelprodukt Verkaufsmaske öffnen.
''' </summary>
Public Class extension_Kasse
    Inherits extensionBase

    Private objDB As New clsKasseDB


    Public Sub New(ByRef util As clsUtils)
        objUtil = util
        ' The till database is set up in the constructor, so it is ready before Start or any other
        ' member runs.
        objDB.init(SQLITEDB.KASSE, True)
    End Sub

#Region "Edit"


    Public Sub Start()

    End Sub


#End Region

End Class
