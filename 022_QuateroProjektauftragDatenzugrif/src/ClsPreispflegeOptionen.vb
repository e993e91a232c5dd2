''' <summary>
''' Holds the options for how prices and labour minutes are maintained, as Boolean flags. Five price
''' modes (PreiseNeuKalkulieren, PreiseVKGleichLassen, PreiseMaterialMultiGleichLassen,
''' PreiseBruttoAlsVK_EKGleichLassen, PreiseKeinePreisuebernahme) behave like a radio group: setting
''' one True clears the fields of the other four. Switching MaterialPreisPflegen on selects
''' recalculation, and switching it off selects no price takeover. Every setter ends by calling
''' PropertyChanged, which does nothing here and can be overridden to react to changes.
''' </summary>
Public Class clsPreispflegeOptionen

    Private blnMaterialPreisPflegen As Boolean = True
    Public Property MaterialPreisPflegen As Boolean
        Get
            Return blnMaterialPreisPflegen
        End Get
        Set(ByVal value As Boolean)
            blnMaterialPreisPflegen = value
            ' Goes through the property setters rather than the fields, so the chosen mode clears
            ' its rivals and raises its own notice before the one for MaterialPreisPflegen.
            If blnMaterialPreisPflegen Then
                PreiseNeuKalkulieren = True
            Else
                ' Turning price maintenance off does not clear PreiseNeuKalkulieren directly. The
                ' PreiseKeinePreisuebernahme setter does that.
                PreiseKeinePreisuebernahme = True
            End If
            PropertyChanged("MaterialPreisPflegen")
        End Set
    End Property
    ''' <summary>
    ''' Starts True, like MaterialPreisPflegen, so a new instance has recalculation as its price
    ''' mode.
    ''' </summary>
    Private blnPreiseNeuKalkulieren As Boolean = True
    Public Property PreiseNeuKalkulieren As Boolean
        Get
            Return blnPreiseNeuKalkulieren
        End Get
        Set(ByVal value As Boolean)
            blnPreiseNeuKalkulieren = value
            ' The rival flags are cleared through their fields, so no PropertyChanged is raised
            ' for them and a listener has to re-read all five. Unlike the other four modes, this
            ' one leaves UnterposAusStammUebernehmen as it is. Setting False touches only this
            ' flag, so all five modes can end up False.
            If value Then
                blnPreiseVKGleichLassen = False
                blnPreiseMaterialMultiGleichLassen = False
                blnPreiseBruttoAlsVK_EKGleichLassen = False
                blnPreiseKeinePreisuebernahme = False
            End If
            PropertyChanged("PreiseNeuKalkulieren")
        End Set
    End Property

    Private blnPreiseVKGleichLassen As Boolean
    Public Property PreiseVKGleichLassen As Boolean
        Get
            Return blnPreiseVKGleichLassen
        End Get
        Set(ByVal value As Boolean)
            blnPreiseVKGleichLassen = value
            If value Then
                blnPreiseNeuKalkulieren = False
                blnPreiseMaterialMultiGleichLassen = False
                blnPreiseBruttoAlsVK_EKGleichLassen = False
                blnPreiseKeinePreisuebernahme = False
                ' Cleared through the property, so its own notice is raised before the one for
                ' this mode.
                UnterposAusStammUebernehmen = False

            End If
            PropertyChanged("PreiseVKGleichLassen")
        End Set
    End Property

    Private blnPreiseMaterialMultiGleichLassen As Boolean
    Public Property PreiseMaterialMultiGleichLassen As Boolean
        Get
            Return blnPreiseMaterialMultiGleichLassen
        End Get
        Set(ByVal value As Boolean)
            blnPreiseMaterialMultiGleichLassen = value
            If value Then
                blnPreiseNeuKalkulieren = False
                blnPreiseVKGleichLassen = False
                blnPreiseBruttoAlsVK_EKGleichLassen = False
                blnPreiseKeinePreisuebernahme = False
                UnterposAusStammUebernehmen = False

            End If
            PropertyChanged("PreiseMaterialMultiGleichLassen")
        End Set
    End Property

    Private blnPreiseBruttoAlsVK_EKGleichLassen As Boolean
    Public Property PreiseBruttoAlsVK_EKGleichLassen As Boolean
        Get
            Return blnPreiseBruttoAlsVK_EKGleichLassen
        End Get
        Set(ByVal value As Boolean)
            blnPreiseBruttoAlsVK_EKGleichLassen = value
            If value Then
                blnPreiseNeuKalkulieren = False
                blnPreiseVKGleichLassen = False
                blnPreiseMaterialMultiGleichLassen = False
                blnPreiseKeinePreisuebernahme = False
                UnterposAusStammUebernehmen = False

            End If
            PropertyChanged("PreiseBruttoAlsVK_EKGleichLassen")
        End Set
    End Property

    Private blnPreiseKeinePreisuebernahme As Boolean
    Public Property PreiseKeinePreisuebernahme As Boolean
        Get
            Return blnPreiseKeinePreisuebernahme
        End Get
        Set(ByVal value As Boolean)
            blnPreiseKeinePreisuebernahme = value
            If value Then
                blnPreiseNeuKalkulieren = False
                blnPreiseVKGleichLassen = False
                blnPreiseMaterialMultiGleichLassen = False
                blnPreiseBruttoAlsVK_EKGleichLassen = False
                UnterposAusStammUebernehmen = False
            End If
            PropertyChanged("PreiseKeinePreisuebernahme")
        End Set
    End Property

    ''' <summary>
    ''' Independent of the price modes. These setters only store the value and notify, with no
    ''' effect on other flags.
    ''' </summary>
    Private blnLohnminutenPflegen As Boolean = True
    Public Property LohnminutenPflegen As Boolean
        Get
            Return blnLohnminutenPflegen
        End Get
        Set(ByVal value As Boolean)
            blnLohnminutenPflegen = value
            PropertyChanged("LohnminutenPflegen")
        End Set
    End Property

    Private blnLohnminutenNeuUebernehmen As Boolean
    Public Property LohnminutenNeuUebernehmen As Boolean
        Get
            Return blnLohnminutenNeuUebernehmen
        End Get
        Set(ByVal value As Boolean)
            blnLohnminutenNeuUebernehmen = value
            PropertyChanged("LohnminutenNeuUebernehmen")
        End Set
    End Property

    ''' <summary>
    ''' Called after the field has been stored, so an override that reads the property sees the new
    ''' value.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)
    End Sub

    Private blnUnterposAusStammUebernehmen As Boolean
    Public Property UnterposAusStammUebernehmen As Boolean
        Get
            Return blnUnterposAusStammUebernehmen
        End Get
        Set(value As Boolean)
            blnUnterposAusStammUebernehmen = value
            PropertyChanged("UnterposAusStammUebernehmen")
        End Set
    End Property


End Class
