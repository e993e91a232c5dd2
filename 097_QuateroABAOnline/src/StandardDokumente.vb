' Shows the standard documents of one program part in a list and opens a file on double-click. The
' list is filled once in the constructor from Standard_Dokumente_Verarbeiten, and each entry is a
' Dokumente record shown by its Beschreibung.
Namespace Global.Quatero.Dokumente

    ''' <summary>
    ''' Lists the standard documents of one program part (Dokumente with Standard set) and opens the
    ''' one double-clicked.
    ''' </summary>
    Public Class StandardDokumente
        Inherits Quatero.Basis.Forms.EvrovanForm

        Friend WithEvents lstDokumente As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Beschreibung"}

        Public Sub New(ByVal Programmteil As Daten.Sätze.Dokumente.Programmteile)
            Text = "Standarddokumente"
            Controls.Add(lstDokumente)
            Dim Verarbeiten As New Daten.Sätze.Standard_Dokumente_Verarbeiten With {.Programmteil = Programmteil}
            Verarbeiten.StandardDokumenteColErzeugen()
            lstDokumente.DataSource = Verarbeiten.colDokumenteEinesProgTeils
        End Sub

        Private Sub lstDokumente_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstDokumente.DoubleClick
            Dim Dok As Daten.Sätze.Dokumente = TryCast(lstDokumente.SelectedItem, Daten.Sätze.Dokumente)
            ' Nothing happens when no entry is selected or the file no longer exists; otherwise
            ' the shell opens it with its associated program.
            If Dok IsNot Nothing AndAlso IO.File.Exists(Dok.PfadMitDatei) Then Process.Start(Dok.PfadMitDatei)
        End Sub

    End Class

End Namespace
