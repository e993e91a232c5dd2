''' <summary>
''' A form that receives an AdrStapelOption through SetAnsicht or the property, and whose preview
''' and print buttons both call one shared routine that asks the option's parent form to save its
''' selection.
''' </summary>
Public Class AdrStapelWord
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrStapelForm

    Private m_AdrStapelOption As AdrStapelOption


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Call this before either button is used, because Drucken dereferences the stored option and
    ''' its FormStapelParent.
    ''' </summary>
    Public Sub SetAnsicht(ByVal nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
        m_AdrStapelOption = nAdrStapelOption

        LoadFormular()
    End Sub


    Private Sub LoadFormular()


    End Sub

    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(sender As System.Object, e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub Drucken(ByVal Vorschau As Boolean)
        With m_AdrStapelOption
            .FormStapelParent.EingrenzAuswahlSpeichern()
        End With

    End Sub

    ''' <summary>
    ''' Setting this property stores the option without calling LoadFormular, unlike SetAnsicht.
    ''' </summary>
    Public Property AdrStapelOption() As AdrStapelOption
        Get
            Return m_AdrStapelOption
        End Get
        Set(ByVal value As AdrStapelOption)
            m_AdrStapelOption = value
        End Set
    End Property

End Class
