' Declares, inside the partial Warenkorb form class, a nested Integer enumeration of two program
' modes, WWS and OhneWWS.
#Region " IMPORT "

Option Explicit On
Option Strict On

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel.ByteConverter
Imports System.Data.Odbc

Imports Quatero.Adressen
Imports Quatero.Adressen.Daten
Imports Quatero.Adressen.Allgemein

Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Dokumente

Imports Quatero.Dokumente
Imports Quatero.Dokumente.Daten

Imports SWA = Quatero.Webservice.AbaOnline

#End Region 'Imports

Partial Public Class Warenkorb
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Values start at 1, so a variable of this type left at its default holds 0, which matches
    ''' neither mode.
    ''' </summary>
    Public Enum eProgModus As Integer
        WWS = 1
        OhneWWS = 2
    End Enum

End Class
