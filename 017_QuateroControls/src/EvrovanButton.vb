' Button with two preset sizes and an image looked up by key, plus a designer that offers verbs to
' pick the size and the image at design time. The EvrovanButtonSize setter resizes and realigns
' the button. The EvrovanImageKey setter then takes the image from the menu image list for the
' small size or from the button image list for the large size, both read from FormsCoreApp.Bilder.
' In the designer, the verbs write these properties through TypeDescriptor so the form designer
' sees the change, and the check marks on the two size verbs track the chosen size.
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
Imports Quatero.Basis.FormsCore

<Designer(GetType(EvrovanButton.MyTypeDesigner))> _
Partial Public Class EvrovanButton
    Inherits Button


#Region "Private Constant"
    Const BUTTON_KLEIN_HEIGHT As Integer = 24
    Const BUTTON_KLEIN_WIDTH As Integer = 26
    Const BUTTON_GROSS_HEIGHT As Integer = 32
    Const BUTTON_GROSS_WIDTH As Integer = 105

#End Region

#Region "Public Const"
    Public Enum EvrovanButtonSizeOption As Integer
        Standard
        KleinerButton
        GroßerButton
    End Enum
#End Region
#Region "Private Variables"
    Private m_EvrovanButtonSize As EvrovanButtonSizeOption
    Private m_EvrovanImageKey As String
    Private m_EvrovanClickOnEnter As Boolean

#End Region
#Region "Public Property"
    ''' <summary>
    ''' Standard is the first enum member, 0, so it is also the field's initial value. Choosing it
    ''' changes neither size nor alignment, so it does not undo an earlier small or large layout.
    ''' </summary>
    <DefaultValue(GetType(EvrovanButtonSizeOption), "EvrovanButtonSizeOption.Standard")> _
    Public Property EvrovanButtonSize() As EvrovanButtonSizeOption
        Get
            Return Me.m_EvrovanButtonSize
        End Get
        Set(ByVal value As EvrovanButtonSizeOption)
            ' The image is not reloaded when the size changes. It comes from the list for the size
            ' in effect when EvrovanImageKey is set, so set the size first.
            Me.m_EvrovanButtonSize = value
            ' Small is 26 wide and 24 high, with the image centred over any text. Large is 105
            ' wide and 32 high, with the image on the left and the text centred after it.
            If Me.m_EvrovanButtonSize = EvrovanButtonSizeOption.KleinerButton Then
                Me.Height = BUTTON_KLEIN_HEIGHT
                Me.Width = BUTTON_KLEIN_WIDTH
                Me.ImageAlign = ContentAlignment.MiddleCenter
                Me.TextImageRelation = TextImageRelation.Overlay
            ElseIf Me.m_EvrovanButtonSize = EvrovanButtonSizeOption.GroßerButton Then
                Me.Height = BUTTON_GROSS_HEIGHT
                Me.Width = BUTTON_GROSS_WIDTH
                Me.ImageAlign = ContentAlignment.MiddleLeft
                Me.TextAlign = ContentAlignment.MiddleCenter
                Me.TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Set
    End Property
    Public Property EvrovanImageKey() As String
        Get
            Return Me.m_EvrovanImageKey
        End Get
        Set(ByVal value As String)
            Try
                Me.m_EvrovanImageKey = value
                ' An empty key clears the image in every size. A non-empty key with Standard size
                ' matches no branch, so the previous image stays.
                If UtilString.IsStringLeer(Me.m_EvrovanImageKey) Then
                    Me.Image = Nothing
                ElseIf Me.m_EvrovanButtonSize = EvrovanButtonSizeOption.KleinerButton Then
                    ' Any exception from these lookups is swallowed by the empty Catch. The key
                    ' has already been stored by then, so the property reports the new key while
                    ' Image keeps its earlier value.
                    Me.Image = FormsCoreApp.Bilder.ImageListMenueImage.Images(Me.m_EvrovanImageKey)
                ElseIf Me.m_EvrovanButtonSize = EvrovanButtonSizeOption.GroßerButton Then
                    Me.Image = FormsCoreApp.Bilder.ImageListButtonImage.Images(Me.m_EvrovanImageKey)
                End If
            Catch exc As Exception

            End Try
        End Set
    End Property
    Public Property EvrovanClickOnEnter() As Boolean
        Get
            Return Me.m_EvrovanClickOnEnter
        End Get
        Set(ByVal value As Boolean)
            Me.m_EvrovanClickOnEnter = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Return raises Click through PerformClick only when EvrovanClickOnEnter is set. Other keys
    ''' are not touched.
    ''' </summary>
    Private Sub EvrovanButton_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return AndAlso
           Me.m_EvrovanClickOnEnter Then
            Me.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Designer attached through the Designer attribute on EvrovanButton. It supplies three
    ''' designer verbs that edit the button at design time.
    ''' </summary>
    Friend Class MyTypeDesigner
        Inherits ControlDesigner
        Private verbCol As DesignerVerbCollection

        ''' <summary>
        ''' Unchecks every verb, the image verb included, and then checks only the sender, so at
        ''' most one size verb appears checked.
        ''' </summary>
        Private Sub OnVerbKleinerButton(sender As Object, e As EventArgs)
            For Each v As DesignerVerb In Verbs
                v.Checked = False
            Next
            CType(sender, DesignerVerb).Checked = True
            ' Setting the value through the PropertyDescriptor, rather than on the control
            ' directly, lets the designer see the change so it is written into the form's code. It
            ' also runs the EvrovanButtonSize setter, which resizes the button.
            TypeDescriptor.GetProperties(Control)("EvrovanButtonSize").SetValue(Control, EvrovanButtonSizeOption.KleinerButton)
        End Sub
        Private Sub OnVerbGroßerButton(sender As Object, e As EventArgs)
            For Each v As DesignerVerb In Verbs
                v.Checked = False
            Next
            CType(sender, DesignerVerb).Checked = True
            TypeDescriptor.GetProperties(Control)("EvrovanButtonSize").SetValue(Control, EvrovanButtonSizeOption.GroßerButton)
        End Sub
        ''' <summary>
        ''' Reads the current key and size, opens EvrovanButtonBildAuswahl on the image list that
        ''' matches the size, and writes the chosen key back. With Standard size no list is picked
        ''' and no dialog appears.
        ''' </summary>
        Private Sub OnVerbBildAuswaehlen(sender As Object, e As EventArgs)
            Dim myDialog As EvrovanButtonBildAuswahl
            Dim myImageListe As ImageList
            Dim myProperty As PropertyDescriptor = TypeDescriptor.GetProperties(Control)("EvrovanImageKey")
            Dim myEvrovanButtonSize As PropertyDescriptor = TypeDescriptor.GetProperties(Control)("EvrovanButtonSize")

            Dim myImageKey As String = CType(myProperty.GetValue(Me.Component), String)
            Dim myButtonSize As EvrovanButtonSizeOption = CType(myEvrovanButtonSize.GetValue(Me.Component), EvrovanButtonSizeOption)

            myImageListe = Nothing
            ' The lists here come from a new BilderCore instance, whereas the EvrovanImageKey
            ' setter reads them from FormsCoreApp.Bilder.
            If myButtonSize = EvrovanButtonSizeOption.KleinerButton Then
                myImageListe = New BilderCore().ImageListMenueImage
            ElseIf myButtonSize = EvrovanButtonSizeOption.GroßerButton Then
                myImageListe = New BilderCore().ImageListButtonImage
            End If
            If myImageListe IsNot Nothing Then

                myDialog = New EvrovanButtonBildAuswahl(myImageListe, myImageKey)
                ' Any result other than OK leaves the stored key unchanged.
                If myDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Goes through the EvrovanImageKey setter, which loads the image into the
                    ' button.
                    myProperty.SetValue(Control, myDialog.ImageKey)
                    myProperty = TypeDescriptor.GetProperties(Control)("Image")
                End If
            End If
        End Sub
        Public Overrides ReadOnly Property Verbs() As System.ComponentModel.Design.DesignerVerbCollection
            Get
                ' The collection is built once per designer and then cached. Its check marks
                ' reflect the size at first access and afterwards change only through the two size
                ' verbs.
                If verbCol Is Nothing Then
                    verbCol = New DesignerVerbCollection
                    verbCol.Add(New DesignerVerb("Kleiner Button Size", AddressOf OnVerbKleinerButton))
                    verbCol.Add(New DesignerVerb("Großer Button Size", AddressOf OnVerbGroßerButton))
                    verbCol.Add(New DesignerVerb("Bild auswählen", AddressOf OnVerbBildAuswaehlen))
                    Dim myEvrovanButtonSize As EvrovanButtonSizeOption
                    Dim myProperty As PropertyDescriptor = TypeDescriptor.GetProperties(Control)("EvrovanButtonSize")
                    myEvrovanButtonSize = CType(myProperty.GetValue(Me.Component), EvrovanButtonSizeOption)
                    ' Indexes 0 and 1 are the small and large verbs, in the order they were added
                    ' above. Standard size leaves both unchecked.
                    If myEvrovanButtonSize = EvrovanButtonSizeOption.KleinerButton Then
                        verbCol.Item(0).Checked = True
                    ElseIf myEvrovanButtonSize = EvrovanButtonSizeOption.GroßerButton Then
                        verbCol.Item(1).Checked = True
                    End If

                End If
                Return verbCol
            End Get
        End Property
        Protected Overrides Sub PreFilterProperties(ByVal properties As IDictionary)


            MyBase.PreFilterProperties(properties)
        End Sub
        ''' <summary>
        ''' Runs when the designer creates a new button, so new buttons start with
        ''' UseVisualStyleBackColor switched on.
        ''' </summary>
        Public Overrides Sub OnSetComponentDefaults()
            CType(Component, EvrovanButton).UseVisualStyleBackColor = True
        End Sub


    End Class

End Class
