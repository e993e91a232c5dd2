Imports DevExpress.Xpf.Editors
Imports System.Windows.Controls
Imports System.Windows.Media

''' <summary>
''' Interaction logic for EvrovanColorPickerDialog.xaml
''' </summary>
Partial Public Class EvrovanColorPickerDialog

    ''' <summary>
    ''' Konstruktor ohne Parameter
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Chains to the other constructors with no colors, so the model keeps its own initial
        ' values.
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' Konstruktor mit einem Übergabeparameter
    ''' </summary>
    ''' <param name="SelectedColor">Farbe</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal SelectedColor As Color?)
        Me.New(SelectedColor, Nothing)
    End Sub

    ''' <summary>
    ''' Konstruktor für Verwendung der Farbe bzw. Standardfarbe
    ''' </summary>
    ''' <param name="SelectedColor">Farbe</param>
    ''' <param name="DefaultColor">Standardfarbe</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal SelectedColor As Color?, ByVal DefaultColor As Color?)

        ' This call is required by the designer.
        InitializeComponent()

        ' The view model is created by the XAML DataContext inside InitializeComponent, so it
        ' exists only after that call. Colors passed as Nothing leave the model values as they
        ' are.
        If Me.DataContext IsNot Nothing Then
            Dim VM As EvrovanColorPickerDialogModel = TryCast(Me.DataContext, EvrovanColorPickerDialogModel)
            If VM IsNot Nothing Then
                If SelectedColor.HasValue Then
                    If SelectedColor.HasValue Then
                        VM.SelectedColor = SelectedColor.Value
                    End If
                End If
                If DefaultColor.HasValue Then
                    If DefaultColor.HasValue Then
                        VM.DefaultColor = DefaultColor.Value
                    End If
                End If
            End If
        End If

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "Membervariables"

    ''' <summary>
    ''' Reads the color from the view model. If DataContext is not an EvrovanColorPickerDialogModel,
    ''' the getter ends without a Return and yields the default Color value.
    ''' </summary>
    Public ReadOnly Property SelectedColor As Color
        Get
            Dim VM As EvrovanColorPickerDialogModel = TryCast(Me.DataContext, EvrovanColorPickerDialogModel)
            If VM IsNot Nothing Then
                Return VM.SelectedColor
            End If
        End Get
    End Property

#End Region

End Class
