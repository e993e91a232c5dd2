' Part of the address import form: an enum sorts import rows into addresses already in the system,
' new ones, and new ones listed more than once, and a popup handler passes False to a shared
' selection helper for the import grid behind a wait cursor.
Option Explicit On

Imports System.IO.File

Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.Template
Imports DevExpress.XtraSpreadsheet

Imports C = Quatero.Basis.Vorgaben.Anwendungsdaten.Konstanten
Imports T = Quatero.Adressen.TextMeldungenAdressen

Imports Quatero.Adressen.Allgemein.Datendefinitionen
Imports Quatero.Adressen.Allgemein.Geschaeftslogik
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.FormsCore
Imports Quatero.Kundendienst.Allgemein.Geschaeftslogik
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein.Geschaeftslogik
Imports Quatero.KundenInfoSystem.Allgemein.Datendefinitionen
Imports Quatero.KundenInfoSystem.Allgemein.AdditiveFeldVorgaben

Imports Quatero.Docbox.Allgemein
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Forms

Partial Public Class AdrImport
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Values start at 1, so zero is not a valid status.
    ''' </summary>
    Private Enum AdrImportTempStatus
        '' TempStatus: 1 = Adresse; ist bereits im System (AdrId vorhanden und nicht leer)
        AdresseVorhanden = 1
        '' TempStatus: 2 = Adresse frei; ist noch nicht im System aufgenommen
        AdresseFrei = 2
        '' TempStatus: 3 = Adresse doppelt; kommt mehrfach in Importliste vor
        AdresseFreiAberDoppelt = 3
    End Enum

#Region "Dynamische Filter"
    Protected Sub popUp_AlleAbwählen_Click(sender As Object, e As EventArgs)
        Try
            ' The cursor is set inside the Try so the Finally block restores it even when the
            ' helper throws.
            Cursor = Cursors.WaitCursor

            UtilControls.SetDatenAuswahl(grdImport, False)

        Catch ex As Exception
            ' The bare Throw rethrows with the original stack trace.
            Throw
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
