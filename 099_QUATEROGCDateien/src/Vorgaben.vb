' Holds the upload and download directory paths. Both are loaded from local registry settings when
' the object is created. Each property setter replaces an empty value with a default under the
' program's data path and saves the result at once, so reading settings can also write them.
' VorgabenSchreiben picks the storage by a format string and a local-or-shared flag.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms

Public Class Vorgaben
    Const Datentyp_UGL As Integer = 1

    Private m_GC_UGL_Pfad As String
    Private m_GC_UGL_Pfad_down As String

    Public Property GC_UGL_Pfad() As String
        Get
            Return m_GC_UGL_Pfad
        End Get
        Set(ByVal Value As String)
            ' An empty value falls back to DatenPfad plus "Upload", and the resolved value is what
            ' gets saved.
            m_GC_UGL_Pfad = Value
            If UtilString.IsStringLeer(m_GC_UGL_Pfad) Then
                m_GC_UGL_Pfad = App.ProgPfad.DatenPfad & "Upload"
            End If
            VorgabenSchreiben("GC_UGL_Pfad", m_GC_UGL_Pfad, "string", True)
        End Set
    End Property

    Public Property GC_UGL_Pfad_Down() As String
        Get
            Return m_GC_UGL_Pfad_down
        End Get
        Set(ByVal Value As String)
            ' An empty value falls back to DatenPfad plus "Download". The registry always receives
            ' the resolved path, never an empty one.
            m_GC_UGL_Pfad_down = Value
            If UtilString.IsStringLeer(GC_UGL_Pfad_Down) Then
                m_GC_UGL_Pfad_down = App.ProgPfad.DatenPfad & "Download"
            End If
            VorgabenSchreiben("GC_UGL_Pfad_Down", m_GC_UGL_Pfad_down, "string", True)
        End Set
    End Property

    ''' <summary>
    ''' DatenFormat must be "string", "int", "double" or "boolean". Value is converted with the
    ''' matching NZ helper. When LokalerWert is True it goes through the per-type registry classes;
    ''' when False it goes through the shared SaveVorgabewert store. Any other format shows a
    ''' message and saves nothing.
    ''' </summary>
    Private Sub VorgabenSchreiben(ByVal Key As String, ByVal Value As Object, ByVal DatenFormat As String, Optional ByVal LokalerWert As Boolean = False)
        ' werte abspeichern
        Dim rs As New RegistryStr
        Dim rb As New RegistryBool
        Dim ri As New RegistryInt
        Dim rd As New RegistryDouble

        Dim strValue As String
        Dim intValue As Integer
        Dim dblValue As Double
        Dim booValue As Boolean

        Dim vi As New VorgabeInt
        Dim vd As New VorgabeDouble
        Dim vb As New VorgabeBool
        Dim vt As New VorgabeStr

        Select Case DatenFormat
            Case "string"
                strValue = UtilString.NZ(Value)
                If LokalerWert Then
                    rs.SaveSetting(Key, strValue)
                Else
                    VorgabeStr.SaveVorgabewert(Key, strValue)
                End If
            Case "int"
                intValue = UtilInt.NZ(Value)
                If LokalerWert Then
                    ri.SaveSetting(Key, intValue)
                Else
                    VorgabeInt.SaveVorgabewert(Key, intValue)
                End If
            Case "double"
                dblValue = UtilDouble.NZ(Value)
                If LokalerWert Then
                    rd.SaveSetting(Key, dblValue)
                Else
                    VorgabeDouble.SaveVorgabewert(Key, dblValue)
                End If
            Case "boolean"
                booValue = UtilBool.NZ(Value)
                If LokalerWert Then
                    rb.SaveSetting(Key, booValue)
                Else
                    VorgabeBool.SaveVorgabewert(Key, booValue)
                End If
            Case Else
                MsgBox("DatenFormat nicht unterstützt")
        End Select

    End Sub

    Private Sub VorgabenLesen()
        Dim rs As New RegistryStr
        Dim rb As New RegistryBool
        Dim ri As New RegistryInt

        ' Assigning through the setters rather than the fields applies the empty-value defaults.
        ' It also writes the defaults back to the registry on first use.
        GC_UGL_Pfad = rs.GetSetting("GC_UGL_Pfad", "")
        GC_UGL_Pfad_Down = rs.GetSetting("GC_UGL_Pfad_Down", "")
    End Sub

    ''' <summary>
    ''' Reloads both paths from the registry, replacing whatever is held in memory.
    ''' </summary>
    Public Sub Nachlesen()
        VorgabenLesen()
    End Sub

    Public Sub New()
        VorgabenLesen()
    End Sub
End Class
