' Defines a CheckBox and a ComboBox that carry setting metadata through IVorgabe: a VorgabeType,
' the key, a default value as text, a registry section and an info text. The controls only store
' these values; they do no reading or writing here, so loading and saving depend on code that
' reads the properties. The ComboBox adds a setting that chooses how its value is taken and that
' starts as VorgabeInText.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Quatero.Basis.Registry
Imports Quatero.Controls

Public Class VorgabeCheckBox
  Inherits CheckBox
  Implements IVorgabe

  ''' <summary>
  ''' Chooses the kind of storage the setting uses, read through IVorgabe.
  ''' </summary>
  Private m_VorgabeTyp As VorgabeType
  ''' <summary>
  ''' Name under which the value is stored.
  ''' </summary>
  Private m_VorgabeKey As String
  ''' <summary>
  ''' Held as text whatever the control type; its exact form matters, as the Description attribute
  ''' below shows.
  ''' </summary>
  Private m_VorgabeDefaultValue As String
  ''' <summary>
  ''' Registry location used when the type points to registry storage.
  ''' </summary>
  Private m_VorgabeRegistrySection As RegistrySection
  Private m_VorgabeInfoText As String

  Public Property VorgabeTyp() As VorgabeType Implements IVorgabe.VorgabeTyp
    Get
      Return m_VorgabeTyp
    End Get
    Set(ByVal Value As VorgabeType)
      m_VorgabeTyp = Value
    End Set
  End Property

  Public Property VorgabeKey() As String Implements IVorgabe.VorgabeKey
    Get
      Return m_VorgabeKey
    End Get
    Set(ByVal Value As String)
      m_VorgabeKey = Value
    End Set
  End Property

  ''' <summary>
  ''' The Description attribute is what the Windows Forms designer shows for this property in the
  ''' property grid.
  ''' </summary>
  <Description("Bei 0 oder 1 wird der Wert in der Tabelle auch mit 0 oder 1 gespeichert. Ansonsten wird True oder False gespeichert.")> _
  Public Property VorgabeDefaultValue() As String Implements IVorgabe.VorgabeDefaultValue
    Get
      Return m_VorgabeDefaultValue
    End Get
    Set(ByVal Value As String)
      m_VorgabeDefaultValue = Value
    End Set
  End Property

  Public Property VorgabeRegistrySection() As RegistrySection Implements IVorgabe.VorgabeRegistrySection
    Get
      Return m_VorgabeRegistrySection
    End Get
    Set(ByVal Value As RegistrySection)
      m_VorgabeRegistrySection = Value
    End Set
  End Property

  Public Property VorgabeInfoText() As String Implements IVorgabe.VorgabeInfoText
    Get
      Return m_VorgabeInfoText
    End Get
    Set(ByVal Value As String)
      m_VorgabeInfoText = Value
    End Set
  End Property

End Class

Public Class VorgabeComboBox
  Inherits EvrovanComboBox
  Implements IVorgabe

  Private m_VorgabeTyp As VorgabeType
  Private m_VorgabeKey As String
  Private m_VorgabeDefaultValue As String
  Private m_VorgabeRegistrySection As RegistrySection
  ''' <summary>
  ''' Defaults to VorgabeInText, so a combo box placed without changing this property keeps that
  ''' mode.
  ''' </summary>
  Private m_VorgabeComboBoxValue As VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText
  Private m_VorgabeInfoText As String


  Public Property VorgabeTyp() As VorgabeType Implements IVorgabe.VorgabeTyp
    Get
      Return m_VorgabeTyp
    End Get
    Set(ByVal Value As VorgabeType)
      m_VorgabeTyp = Value
    End Set
  End Property

  Public Property VorgabeKey() As String Implements IVorgabe.VorgabeKey
    Get
      Return m_VorgabeKey
    End Get
    Set(ByVal Value As String)
      m_VorgabeKey = Value
    End Set
  End Property

  Public Property VorgabeDefaultValue() As String Implements IVorgabe.VorgabeDefaultValue
    Get
      Return m_VorgabeDefaultValue
    End Get
    Set(ByVal Value As String)
      m_VorgabeDefaultValue = Value
    End Set
  End Property

  Public Property VorgabeRegistrySection() As RegistrySection Implements IVorgabe.VorgabeRegistrySection
    Get
      Return m_VorgabeRegistrySection
    End Get
    Set(ByVal Value As RegistrySection)
      m_VorgabeRegistrySection = Value
    End Set
  End Property

  Public Property VorgabeComboBoxValue() As VorgabeComboBoxValue
    Get
      Return m_VorgabeComboBoxValue
    End Get
    Set(ByVal Value As VorgabeComboBoxValue)
      m_VorgabeComboBoxValue = Value
    End Set
  End Property

  Public Property VorgabeInfoText() As String Implements IVorgabe.VorgabeInfoText
    Get
      Return m_VorgabeInfoText
    End Get
    Set(ByVal Value As String)
      m_VorgabeInfoText = Value
    End Set
  End Property
End Class
