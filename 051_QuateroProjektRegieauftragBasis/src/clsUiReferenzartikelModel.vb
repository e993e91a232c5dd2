' Lists the reference articles of one position as an observable collection for the UI and offers a
' command that copies a chosen article's data into that position. The constructor assigns
' ParentPos, whose setter runs the reference search, so the list is filled as soon as the object
' exists.
Option Compare Text

Imports Quatero.Artikel.Daten.Sätze

Public Class clsUiReferenzartikelModel
    Inherits ObjectModel.ObservableCollection(Of clsUiReferenzArtikel)

#Region "Instanzvariable"
    Private objParentPos As clsBaseProjektRegiePosition
    Private objCmdArtikelInPositionEintragen As Quatero.Basis.WPF.UiDelegateCommand
#End Region


    Public Property ParentPos() As clsBaseProjektRegiePosition
        Get
            Return objParentPos
        End Get
        Set(value As clsBaseProjektRegiePosition)
            objParentPos = value
            'Alle Referenzartikel auflisten
            If objParentPos IsNot Nothing Then
                ' The search needs both HKZ and BestellNummer; if either is empty, no articles are
                ' added.
                If objParentPos.HKZ <> "" AndAlso objParentPos.BestellNummer <> "" Then
                    Dim objSuche = New ReferenzArtikel(objParentPos.HKZ, objParentPos.BestellNummer)
                    objSuche.PreisPerBeruecksichtigen = True
                    objSuche.StartSatzSuche()
                    If objSuche.colReferenzArtikel IsNot Nothing Then
                        For Each xSatz As ArtikelSuchSatz In objSuche.colReferenzArtikel
                            Me.Add(New clsUiReferenzArtikel(Me, xSatz.HKZ, xSatz.BestellNr, xSatz.ListenVk, xSatz.EKMulti, xSatz.EK))
                        Next
                    End If
                End If
            End If
            ' Raised every time, even when nothing was found.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParentPos"))
        End Set
    End Property


#Region "Commands"
    Public ReadOnly Property CmdArtikelInPositionEintragen As Quatero.Basis.WPF.UiDelegateCommand
        Get
            ' Created on first access and reused after that.
            If objCmdArtikelInPositionEintragen Is Nothing Then
                objCmdArtikelInPositionEintragen = New Quatero.Basis.WPF.UiDelegateCommand(AddressOf CanExec_CmdArtikelInPositionEintragen, AddressOf Exec_CmdArtikelInPositionEintragen)
            End If
            Return objCmdArtikelInPositionEintragen
        End Get
    End Property

    ''' <summary>
    ''' The parameter must be a clsBaseProjektRegiePosition, or TryCast returns Nothing and reading
    ''' HKZ throws. Menge is saved and restored, so the position keeps its quantity whatever
    ''' ReadFromArtikel sets.
    ''' </summary>
    Private Sub Exec_CmdArtikelInPositionEintragen(ByVal P As Object)
        Dim xMerkMenge As Double = ParentPos.Menge
        Dim xSelPos As clsBaseProjektRegiePosition = TryCast(P, clsBaseProjektRegiePosition)
        ParentPos.ReadFromArtikel(xSelPos.HKZ, xSelPos.BestellNummer, True, False, True)
        ParentPos.Menge = xMerkMenge
    End Sub

    ''' <summary>
    ''' Needs ParentPos and its collection to be set; the command is enabled only while that
    ''' collection allows editing.
    ''' </summary>
    Private Function CanExec_CmdArtikelInPositionEintragen(ByVal P As Object) As Boolean
        Return ParentPos.ParentPositionCollection.AllowEdit
    End Function
#End Region


    Public Sub New(ParentPosition As clsBaseProjektRegiePosition)
        ParentPos = ParentPosition
    End Sub

End Class
