' Holds the till's print settings: a default receipt type and a default print mode, each mirrored
' by a set of Boolean button properties whose setters copy their value into the matching default
' when set to True. The constructor reads the receipt type from the stored default values and the
' print mode from the registry, then switches on the button that matches each.
' Unload_VorgabewerteSaveValues writes both defaults back to the same keys they were read from.
' BelegMitBild goes to a global variable on every change. Two commands open the form designer, one
' for the receipt template chosen from DefaultBeleg and one for the closing copy.
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.WPF

Public Class DruckenViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged


    Private _DefaultBeleg As Integer
    Property DefaultBeleg As Integer
        Get
            Return _DefaultBeleg
        End Get
        Set(value As Integer)
            ' Leaving before SetAndNotify means an unchanged value raises no notification, which
            ' happens when a button setter writes back the value the constructor has just loaded.
            If (Equals(_DefaultBeleg, value)) Then Exit Property
            SetAndNotify(_DefaultBeleg, value, Function() DefaultBeleg)
        End Set
    End Property


    ''' <summary>
    ''' Holds an eDruckArt value as a plain Integer so it can be saved to and read from the registry
    ''' as text.
    ''' </summary>
    Private _DefaultDruckArt As Integer
    Property DefaultDruckArt As Integer
        Get
            Return _DefaultDruckArt
        End Get
        Set(value As Integer)
            If (Equals(_DefaultDruckArt, value)) Then Exit Property
            SetAndNotify(_DefaultDruckArt, value, Function() DefaultDruckArt)
        End Set
    End Property

    Private _btnQuittung As Boolean
    Public Property btnQuittung As Boolean
        Get
            Return _btnQuittung
        End Get
        Set(value As Boolean)
            If Equals(_btnQuittung, value) Then Exit Property
            SetAndNotify(_btnQuittung, value, Function() btnQuittung)
            ' Only True updates DefaultBeleg, and no other button flag is cleared here, so
            ' DefaultBeleg follows whichever button was last set to True.
            If value = True Then DefaultBeleg = Variables.VorgabeJaNein.Quittung
        End Set
    End Property

    Private _btnRechnung As Boolean
    Public Property btnRechnung As Boolean
        Get
            Return _btnRechnung
        End Get
        Set(value As Boolean)
            If Equals(_btnRechnung, value) Then Exit Property
            SetAndNotify(_btnRechnung, value, Function() btnRechnung)
            If value = True Then DefaultBeleg = Variables.VorgabeJaNein.Rechnung
        End Set
    End Property

    Private _btnKeine As Boolean
    Public Property btnKeine As Boolean
        Get
            Return _btnKeine
        End Get
        Set(value As Boolean)
            If Equals(_btnKeine, value) Then Exit Property
            SetAndNotify(_btnKeine, value, Function() btnKeine)
            If value = True Then DefaultBeleg = Variables.VorgabeJaNein.Keine
        End Set
    End Property

    Private _btnA5 As Boolean
    Public Property btnA5 As Boolean
        Get
            Return _btnA5
        End Get
        Set(value As Boolean)
            If Equals(_btnA5, value) Then Exit Property
            SetAndNotify(_btnA5, value, Function() btnA5)
            If value = True Then DefaultBeleg = Variables.VorgabeJaNein.A5
        End Set
    End Property

    Private _btnDruckArtQuittung As Boolean
    Public Property btnDruckArtQuittung As Boolean
        Get
            Return _btnDruckArtQuittung
        End Get
        Set(value As Boolean)
            If Equals(_btnDruckArtQuittung, value) Then Exit Property
            SetAndNotify(_btnDruckArtQuittung, value, Function() btnDruckArtQuittung)

            ' Works like the receipt buttons. eDruckArt.Quittung_Laden has no button of its own.
            If value = True Then DefaultDruckArt = UtilKasse.DruckenSelectedValues.eDruckArt.Quittung
        End Set
    End Property
    Private _btnDruckArtRechnung As Boolean
    Public Property btnDruckArtRechnung As Boolean
        Get
            Return _btnDruckArtRechnung
        End Get
        Set(value As Boolean)
            If Equals(_btnDruckArtRechnung, value) Then Exit Property
            SetAndNotify(_btnDruckArtRechnung, value, Function() btnDruckArtRechnung)

            If value = True Then DefaultDruckArt = UtilKasse.DruckenSelectedValues.eDruckArt.Rechnung
        End Set
    End Property
    Private _btnDruckArtA5 As Boolean
    Public Property btnDruckArtA5 As Boolean
        Get
            Return _btnDruckArtA5
        End Get
        Set(value As Boolean)
            If Equals(_btnDruckArtA5, value) Then Exit Property
            SetAndNotify(_btnDruckArtA5, value, Function() btnDruckArtA5)

            If value = True Then DefaultDruckArt = UtilKasse.DruckenSelectedValues.eDruckArt.A5
        End Set
    End Property

    ''' <summary>
    ''' Names of the installed printers, filled once in the constructor and not refreshed
    ''' afterwards.
    ''' </summary>
    Private m_ColInstalledPrinters As List(Of String)
    Property colInstalledPrinters As List(Of String)
        Get
            Return m_ColInstalledPrinters
        End Get
        Set(value As List(Of String))
            If m_ColInstalledPrinters Is value Then Exit Property
            SetAndNotify(m_ColInstalledPrinters, value, Function() colInstalledPrinters)
        End Set
    End Property

    Sub New()
        MyBase.New()

        ' Falls back to Quittung when no stored default exists. Unload_VorgabewerteSaveValues
        ' saves to this same key.
        DefaultBeleg = Datentypen.UtilInt.NZ(Vorgaben.VorgabeInt.GetVorgabewert("Kasse_DefaultBeleg", CStr(Variables.VorgabeJaNein.Quittung)))
        ' CInt raises an exception if the registry text is not numeric; the fallback is Quittung.
        DefaultDruckArt = CInt(Registry.RegistryStr.GetSetting(Registry.RegistrySection.Kasse, "Kasse_DefaultDruckArt", CStr(UtilKasse.DruckenSelectedValues.eDruckArt.Quittung)))

        ' The matching button's setter writes the same value back into DefaultBeleg, which the
        ' equality check turns into a no-op; a value that matches no case leaves every button
        ' False.
        Select Case DefaultBeleg
            Case Variables.VorgabeJaNein.Quittung
                btnQuittung = True
            Case Variables.VorgabeJaNein.Rechnung
                btnRechnung = True
            Case Variables.VorgabeJaNein.Keine
                btnKeine = True
            Case Variables.VorgabeJaNein.A5
                btnA5 = True
        End Select

        Select Case DefaultDruckArt
            ' A stored Quittung_Laden turns on the Quittung button, whose setter then overwrites
            ' DefaultDruckArt with Quittung, so the next save stores Quittung instead.
            Case UtilKasse.DruckenSelectedValues.eDruckArt.Quittung, UtilKasse.DruckenSelectedValues.eDruckArt.Quittung_Laden
                btnDruckArtQuittung = True
            Case UtilKasse.DruckenSelectedValues.eDruckArt.Rechnung
                btnDruckArtRechnung = True
            Case UtilKasse.DruckenSelectedValues.eDruckArt.A5
                btnDruckArtA5 = True
        End Select

        colInstalledPrinters = Basis.UtilDrucker.getInstalledPrinters()

    End Sub

    Private _BelegMitBild As Boolean
    Public Property BelegMitBild As Boolean
        Get
            Return _BelegMitBild
        End Get
        Set(value As Boolean)
            If Equals(_BelegMitBild, value) Then Exit Property
            SetAndNotify(_BelegMitBild, value, Function() BelegMitBild)
            ' Every change is copied to the global Kasse_BelegMitBild at once, so other code sees
            ' it without a save step; the constructor does not load it, so it starts False.
            Variables.GlobalVar.Kasse_BelegMitBild = value
        End Set
    End Property

    Private _DigitalerBon As Boolean
    Public Property DigitalerBon As Boolean
        Get
            Return _DigitalerBon
        End Get
        Set(value As Boolean)
            If Equals(_DigitalerBon, value) Then Exit Property
            ' Kept only in the field; nothing here saves it or copies it elsewhere.
            SetAndNotify(_DigitalerBon, value, Function() DigitalerBon)
        End Set
    End Property


    Private cmdEditBon As UiDelegateCommand
    ReadOnly Property doVorlageBearbeitenBon As ICommand
        Get
            ' The command is built on first read and the same instance is returned afterwards, so
            ' bindings always get one object.
            If (cmdEditBon) Is Nothing Then
                cmdEditBon = New UiDelegateCommand(AddressOf VorlageBearbeitenBon)
            End If

            Return cmdEditBon
        End Get
    End Property
    Private cmdEditAbschluss As UiDelegateCommand
    ReadOnly Property doVorlageBearbeitenAbschluss As ICommand
        Get
            If (cmdEditAbschluss) Is Nothing Then
                cmdEditAbschluss = New UiDelegateCommand(AddressOf VorlageBearbeitenAbschluss)
            End If

            Return cmdEditAbschluss
        End Get
    End Property

    ''' <summary>
    ''' Chooses the template from DefaultBeleg: A5 and Rechnung map to themselves, and anything
    ''' else, including Keine, falls back to Quittung.
    ''' </summary>
    Sub VorlageBearbeitenBon()
        Dim l_objFomDesign As New lorreZo.FormAusdrucke
        l_objFomDesign.ConnectString = Datenbank.SQLConnect.ConnectionString
        l_objFomDesign.LokalerPfad = App.ProgPfad.LokalerPfad
        l_objFomDesign.Datenpfad = App.ProgPfad.DatenPfad

        Dim lBelegVorlage As lorreZo.KassenBelegeVorlage

        Select Case DefaultBeleg
            Case Variables.VorgabeJaNein.A5
                lBelegVorlage = lorreZo.KassenBelegeVorlage.A5
            Case Variables.VorgabeJaNein.Rechnung
                lBelegVorlage = lorreZo.KassenBelegeVorlage.Rechnung
            Case Else
                lBelegVorlage = lorreZo.KassenBelegeVorlage.Quittung
        End Select


        Dim objBeleg As New lorreZo.clsKassenBelegDruck(1, 1, False, lBelegVorlage, True)


        ' The form number depends on the template: A5 opens the Rechnung form, Rechnung opens
        ' RechnungInfoblatt, and Quittung opens Quittung80.
        Select Case lBelegVorlage
            Case lorreZo.KassenBelegeVorlage.A5
                l_objFomDesign.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.Rechnung, lBelegVorlage)
            Case lorreZo.KassenBelegeVorlage.Rechnung
                l_objFomDesign.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.RechnungInfoblatt, lBelegVorlage)
            Case Else
                l_objFomDesign.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.Quittung80, lBelegVorlage)
        End Select


    End Sub

    Sub VorlageBearbeitenAbschluss()
        Dim l_objFomDesign As New lorreZo.FormAusdrucke
        l_objFomDesign.ConnectString = Datenbank.SQLConnect.ConnectionString
        l_objFomDesign.LokalerPfad = App.ProgPfad.LokalerPfad
        l_objFomDesign.Datenpfad = App.ProgPfad.DatenPfad
        ' Unlike the receipt designer, this always opens the same form number, with a fixed second
        ' argument of 1.
        l_objFomDesign.OpenDesign(lorreZo.RegistrierteDruckvorlagen.DruckFormnummern.KassenabschlusskopieDrucken, 1)
    End Sub

    ''' <summary>
    ''' Saves the values of the instance passed in rather than of Me. Passing Nothing saves nothing
    ''' but still returns True.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(DruckenViewModel As DruckenViewModel) As Boolean
        If DruckenViewModel IsNot Nothing Then
            Vorgaben.VorgabeInt.SaveVorgabewert("Kasse_DefaultBeleg", DruckenViewModel.DefaultBeleg)
            ' The last argument passes Quittung, the same value the constructor uses as its read
            ' fallback.
            Registry.RegistryStr.SaveSetting(Registry.RegistrySection.Kasse, "Kasse_DefaultDruckArt", CStr(DruckenViewModel.DefaultDruckArt), CStr(UtilKasse.DruckenSelectedValues.eDruckArt.Quittung))
        End If

        Return True
    End Function

End Class
