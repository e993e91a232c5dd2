' A form for an article batch that offers a list of print forms and starts preview, printing or
' editing for the chosen one. SetAnsicht stores the batch option object and fills the list.
' Drucken and GetSortierung later read that object. So SetAnsicht or the property setter must run
' before any button is used. The wait cursor is put back in the Finally block.
Imports Quatero.Basis.Datentypen.UtilInt
Imports lorreZo

Public Class ArtikelStapelListen
    Implements IArtikelStapelFOrm


    Private m_ArtikelStapelOption As ArtikelStapelOption

    Public Sub SetAnsicht(nArtikelStapelOption As ArtikelStapelOption) Implements IArtikelStapelFOrm.SetAnsicht
        m_ArtikelStapelOption = nArtikelStapelOption
        LoadFormular()
    End Sub

    Private Sub LoadFormular()
        ' The list string is built from the enum value and a label for each entry, joined by
        ' semicolons.
        cmbListen.SetWerteliste(ArtikelDrucken.FormularTyp.TODOLISTE & ";" &
                                "TODOLISTE;" &
                                ArtikelDrucken.FormularTyp.TODOLISTE & ";" &
                                "TODOLISTE2;")
    End Sub

    Private Sub btnVorschau_Click(sender As Object, e As EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(sender As Object, e As EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub Drucken(nVorschau As Boolean)
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The parent form's restriction selection is saved before any branch runs. If no
            ' option object is set, this line throws.
            m_ArtikelStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

            Dim nDruck As New ArtikelDrucken
            Dim nDruckname As Integer = NZ(cmbListen.SelectedValue)

            Select Case nDruckname
                Case ArtikelDrucken.FormularTyp.TODOLISTE
                    Throw New NotImplementedException

                Case Else
            End Select


        Catch ex As Exception
            Throw ex
        Finally
            ' This runs even when an exception leaves the method, so the cursor is never left
            ' waiting.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Follows option, parent and SubFormHolder1.SubForm in turn. It returns the sort order only if
    ''' the subform is an ArtikelStapelEingrVorschau, and returns Nothing if any link is missing or
    ''' the subform has another type.
    ''' </summary>
    Private Function GetSortierung() As Quatero.Kundendienst.Allgemein.KDDruckProviderBasis.DruckSortierung
        If Not m_ArtikelStapelOption Is Nothing Then
            If Not m_ArtikelStapelOption.FormStapelParent Is Nothing Then
                If Not m_ArtikelStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
                    Dim nFormDetail As ArtikelStapelEingrVorschau = TryCast(m_ArtikelStapelOption.FormStapelParent.SubFormHolder1.SubForm, ArtikelStapelEingrVorschau)
                    If Not nFormDetail Is Nothing Then
                        Return nFormDetail.GetDruckSortierung()
                    End If
                End If
            End If
        End If
        Return Nothing
    End Function

    Public Property ArtikelStapelOption As ArtikelStapelOption Implements IArtikelStapelFOrm.ArtikelStapelOption
        Get
            Return m_ArtikelStapelOption
        End Get
        Set(value As ArtikelStapelOption)
            m_ArtikelStapelOption = value
        End Set
    End Property

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        Dim m_DruckTool As FormAusdrucke = ArtikelDrucken.getDruckengineObject()
        ' SelectedValue is compared directly here, without the NZ conversion that Drucken uses.
        Select Case cmbListen.SelectedValue
            Case ArtikelDrucken.FormularTyp.TODOLISTE
                Throw New NotImplementedException

            Case Else
                m_DruckTool = Nothing
                Return
        End Select
    End Sub


End Class
