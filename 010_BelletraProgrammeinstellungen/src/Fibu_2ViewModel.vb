' A view model for the export-format choice and a list of file encodings. AltesDatev and
' NeuesDatev act as a mutually exclusive pair. Setting either one True writes "FiBu_Export_Format"
' ("1" for AltesDatev, "2" for NeuesDatev), while setting one False only updates its flag.
' NeuesDatev can be turned on only while GlobalVar.DotNetAktiv_Kasse is set, and otherwise control
' falls back to AltesDatev.
Imports Belletra.Basis.Variables

Public Class Fibu_2ViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    Private _AltesDatev As Boolean

    Private _NeuesDatev As Boolean

    Private _DateiFormatList As List(Of TestObjekt)
    Public Property AltesDatev() As Boolean
        Get
            Return _AltesDatev
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                ' This goes through NeuesDatev's False branch, which only updates that flag and
                ' writes no setting.
                Me.NeuesDatev = False
            End If
            SetAndNotify(_AltesDatev, value, Function() Me.AltesDatev)
            If value = True Then
                Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Export_Format", "1", "1")
            End If
        End Set
    End Property
    Public Property NeuesDatev() As Boolean
        Get
            Return _NeuesDatev
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                ' When the refusal path runs, NeuesDatev stays False, and setting AltesDatev True
                ' saves "1" through that setter.
                If Not GlobalVar.DotNetAktiv_Kasse Then
                    Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("", "", "Kann nicht aktiviert werden, weil Sie noch die alte Kasse verwenden.", "Kasse wechseln", "OK")
                    SetAndNotify(_NeuesDatev, False, Function() Me.NeuesDatev)
                    Me.AltesDatev = True
                Else
                    SetAndNotify(_NeuesDatev, value, Function() Me.NeuesDatev)
                    Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Export_Format", "2", "1")
                End If
            Else
                SetAndNotify(_NeuesDatev, value, Function() Me.NeuesDatev)
            End If
        End Set
    End Property
    Public Property DateiFormatList As List(Of TestObjekt)
        Get
            Return _DateiFormatList
        End Get
        Set(value As List(Of TestObjekt))
            ' This is a reference comparison, so assigning the same list instance again raises no
            ' notification.
            If _DateiFormatList IsNot value Then
                SetAndNotify(_DateiFormatList, value, Function() Me.DateiFormatList)
            End If
        End Set
    End Property

    Public Sub New()
        Dim ContentDateiFormatList As New List(Of TestObjekt)
        ContentDateiFormatList.Add(New TestObjekt With {.Bezeichnung = "UTF-8"})
        ContentDateiFormatList.Add(New TestObjekt With {.Bezeichnung = "ASCII"})
        ContentDateiFormatList.Add(New TestObjekt With {.Bezeichnung = "UTF-8 ohne BOM"})
        ContentDateiFormatList.Add(New TestObjekt With {.Bezeichnung = "ISO-8859-1"})
        ContentDateiFormatList.Add(New TestObjekt With {.Bezeichnung = "ANSI"})
        ' Assigning through the property rather than the field raises the change notification for
        ' bound controls.
        Me.DateiFormatList = ContentDateiFormatList
    End Sub

End Class
