' Holds the application-wide clipboard state in one shared instance created on first access. It
' keeps a list of general clipboard items and a list of received shopping baskets awaiting
' processing. A basket added by ID has its header row loaded and passed to the entity overload.
' That overload looks up the recipient dealer by HKZ and adds an item labelled with the dealer's
' name. PropertyChanged lets callers raise change notifications for data binding.
Imports System.Collections.ObjectModel
Imports Evrovan.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Warenkorb
Imports Quatero.Basis.DataSets.tblArtikel
Public Class clsProjektRegieZwischenablage
    Implements System.ComponentModel.INotifyPropertyChanged

    Event ZwischenablageChanged(ByVal ZW As Object)

    ''' <summary>
    ''' Every caller gets this same instance, so all views share one set of lists.
    ''' </summary>
    Shared ReadOnly Property EvrovanClipboard As clsProjektRegieZwischenablage
        Get
            If objEvrovanClipboard Is Nothing Then
                objEvrovanClipboard = New clsProjektRegieZwischenablage
            End If
            Return objEvrovanClipboard
        End Get
    End Property
    Private Shared objEvrovanClipboard As clsProjektRegieZwischenablage

    Private objAblagen As ObservableCollection(Of clsEvrovanZwischenablageItem)

    ''' <summary>
    ''' Created on first read, so this never returns Nothing.
    ''' </summary>
    ReadOnly Property Ablagen As ObservableCollection(Of clsEvrovanZwischenablageItem)
        Get
            If objAblagen Is Nothing Then
                objAblagen = New ObservableCollection(Of clsEvrovanZwischenablageItem)
            End If
            Return objAblagen
        End Get
    End Property
    ''' <summary>
    ''' Reads the field rather than Ablagen, so it returns Nothing instead of creating an empty
    ''' collection.
    ''' </summary>
    ReadOnly Property AblagenErste As clsEvrovanZwischenablageItem
        Get
            If objAblagen IsNot Nothing AndAlso objAblagen.Count > 0 Then

                Return objAblagen.First
            Else
                Return Nothing
            End If
        End Get
    End Property

#Region "Empfangene Warenkörbe zur Bearbeitung"
    Private objEmpfangeneWarenkoerbe As ObservableCollection(Of clsWarenkorbZwischenablageItem)
    ReadOnly Property EmpfangeneWarenkoerbe As ObservableCollection(Of clsWarenkorbZwischenablageItem)
        Get
            If objEmpfangeneWarenkoerbe Is Nothing Then
                objEmpfangeneWarenkoerbe = New ObservableCollection(Of clsWarenkorbZwischenablageItem)
            End If
            Return objEmpfangeneWarenkoerbe
        End Get
    End Property
    ''' <summary>
    ''' The ID must match an existing header row, since Rows(0) is read without a check.
    ''' </summary>
    Public Sub AddWarenkorb(ByVal WarenkorbID As Integer)
        Dim objKopf As tblWarenkorb_Kopf.Warenkorb_KopfDataTable
        Dim taKopf As New tblWarenkorb_KopfTableAdapters.Warenkorb_KopfTableAdapter
        objKopf = taKopf.GetDataByWarenkorbID(WarenkorbID)
        taKopf = Nothing
        AddWarenkorb(New clsWarenkorb_KopfEntity(Nothing, objKopf.Rows(0)))
    End Sub
    ''' <summary>
    ''' Only the first dealer row is used, and with no dealer for the HKZ the basket is silently not
    ''' added.
    ''' </summary>
    Public Sub AddWarenkorb(ByVal WarenkorbID As clsWarenkorb_KopfEntity)
        Dim objHändler As Quatero.Artikel.Daten.Händler_DatanormOnline.Händler_DatanormOnlineDataTable
        Dim taHändler As New Quatero.Artikel.Daten.Händler_DatanormOnlineTableAdapters.Händler_DatanormOnlineTableAdapter
        objHändler = taHändler.GetDataByHKZ(WarenkorbID.EmpfängerHKZ)
        taHändler = Nothing
        If objHändler.Rows.Count > 0 Then
            Dim objHDR As Quatero.Artikel.Daten.Händler_DatanormOnline.Händler_DatanormOnlineRow
            objHDR = objHändler.Rows(0)
            EmpfangeneWarenkoerbe.Add(New clsWarenkorbZwischenablageItem(WarenkorbID, objHDR.FirmenBez))
        End If
    End Sub
#End Region

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
       Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Public so other code can notify bindings of a change by property name.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
End Class
