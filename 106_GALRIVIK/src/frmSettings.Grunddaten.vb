' Gives the settings window's handlers read-only shortcuts to settings objects that ObjectHandler
' holds; no getter caches, so each access returns whatever object ObjectHandler holds at that
' moment, and a replaced object is seen here at once.
Partial Public Class frmSettings

    ' The settings that this window's handlers write, under the short names they use.
    Private ReadOnly Property Allgemein As clsAllgemein
        Get
            ' This one and the six properties after it read from ObjectHandler.Grunddaten.
            Return ObjectHandler.Grunddaten.Allgemein
        End Get
    End Property

    Private ReadOnly Property LibrasZugang As clsLibrasZugang
        Get
            Return ObjectHandler.Grunddaten.LibrasZugang
        End Get
    End Property

    Private ReadOnly Property AmazonZugang As clsAmazonZugang
        Get
            Return ObjectHandler.Grunddaten.AmazonZugang
        End Get
    End Property

    Private ReadOnly Property BooklookerZugang As clsBooklookerZugang
        Get
            Return ObjectHandler.Grunddaten.BooklookerZugang
        End Get
    End Property

    Private ReadOnly Property KNVZugang As clsKNVZugang
        Get
            Return ObjectHandler.Grunddaten.KNVZugang
        End Get
    End Property

    Private ReadOnly Property SettingsOrder As clsSettingsOrder
        Get
            Return ObjectHandler.Grunddaten.SettingsOrder
        End Get
    End Property

    Private ReadOnly Property BratavanZugang As clsBratavanZugang
        Get
            Return ObjectHandler.Grunddaten.BratavanZugang
        End Get
    End Property

    ''' <summary>
    ''' This one and BlackList read from ObjectHandler.GlobaleVariablen, not from Grunddaten.
    ''' </summary>
    Private ReadOnly Property CustomPages As clsCustomPages
        Get
            Return ObjectHandler.GlobaleVariablen.CustomPages
        End Get
    End Property

    Private ReadOnly Property BlackList As clsBlackListing
        Get
            Return ObjectHandler.GlobaleVariablen.BlackList
        End Get
    End Property

End Class
