' Provides a program identifier and two base paths, and converts file names between a concrete
' data path and the "$Daten$" placeholder. ProgID is read lazily from a registry setting. Both
' paths fall back to the executable's folder while they are unset.
Option Compare Text

Public Class evrovanBaseCOMKlasse
  Private m_strLokalerPfad As String = ""
  Private m_strDatenPfad As String = ""
  Private m_strProgID As String = ""

  Public Property ProgID() As String
    Get
      If m_strProgID = "" Then
        Dim objRegistry As New Quatero.Basis.Registry.RegistryStr
        m_strProgID = objRegistry.GetSetting("ProgID", "")
        If m_strProgID = "" Then
          ' When the registry holds no value, an identifier is built from the current time and
          ' saved, so later reads pick up the stored value.
          m_strProgID = Format(Now, "hhnnssddmmyyyy")
          objRegistry.SaveSetting("ProgID", m_strProgID)
        End If
      End If
      Return m_strProgID
    End Get
    Set(ByVal value As String)
      m_strProgID = value
    End Set
  End Property

  Public Property DatenPfad() As String
    Get
      If m_strDatenPfad = "" Then
        Return Quatero.Basis.IxmeTo.UtilDienst.GetPathName(System.Windows.Forms.Application.ExecutablePath)
      Else
        Return m_strDatenPfad
      End If
    End Get
    Set(ByVal value As String)
      ' One trailing backslash is removed, so "C:\Daten\" is stored as "C:\Daten". This keeps file
      ' names built from the placeholder from having a doubled separator.
      If Right(value, 1) = "\" Then
        m_strDatenPfad = Left(value, Len(value) - 1)
      Else
        m_strDatenPfad = value
      End If
    End Set
  End Property

  Public Property LokalerPfad() As String
    Get
      If m_strLokalerPfad = "" Then
        Return Quatero.Basis.IxmeTo.UtilDienst.GetPathName(System.Windows.Forms.Application.ExecutablePath)
      Else
        Return m_strLokalerPfad
      End If
    End Get
    Set(ByVal value As String)
      m_strLokalerPfad = value
    End Set
  End Property

  Public Function GetDateinameAllgemein(ByVal strDateiName As String) As String
    ' Every occurrence is replaced without regard to case. With DatenPfad "C:\Daten",
    ' "$daten$\x.lst" becomes "C:\Daten\x.lst", and MakeDateinameAllgemein reverses this.
    Return Replace(strDateiName, "$Daten$", DatenPfad, 1, -1, vbTextCompare)
  End Function

  Public Function MakeDateinameAllgemein(ByVal strDateiName As String) As String
    Return Replace(strDateiName, DatenPfad, "$Daten$", 1, -1, vbTextCompare)
  End Function

End Class
