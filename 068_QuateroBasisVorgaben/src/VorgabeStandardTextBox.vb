' Adds the five IVorgabe settings (type, key, default value, registry section and info text) to an
' EvrovanTextBox, so code that works on IVorgabe can read them from the control itself. Each
' property is a plain get and set over its own private field, with no check, conversion or side
' effect, so a value read back is exactly the value last set.
Imports Quatero.Basis.Registry
Imports Quatero.Controls

''' <summary>
''' Plain (unmasked) text box that carries the IVorgabe metadata; VorgabeForm loads and saves its
''' Text like that of a VorgabeTextBox.
''' </summary>
Public Class VorgabeStandardTextBox
  Inherits EvrovanTextBox
  Implements IVorgabe

  ''' <summary>
  ''' Until a property is set, its field holds the default of its type, so an unset key, default
  ''' value or info text reads back as Nothing.
  ''' </summary>
  Private m_VorgabeTyp As VorgabeType
  Private m_VorgabeKey As String
  Private m_VorgabeDefaultValue As String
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
