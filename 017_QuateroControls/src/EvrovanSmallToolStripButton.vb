' A ToolStripButton whose image comes from a string key: setting EvrovanImageKey clears the image
' for an empty key, or otherwise looks the key up in a new BilderCore's ImageListMenueImage.
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Windows.Forms


Public Class EvrovanSmallToolStripButton

    Inherits ToolStripButton

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Legt den Imagenamen fest, der aus der Quatero.Basis.FormsCore.BilderCore.ImageListMenueImage übernommen werden soll.
    ''' </summary>
    Public Property EvrovanImageKey() As String
        Get
            Return m_EvrovanImageKey
        End Get
        Set(ByVal value As String)

            Try
                ' The key is stored before the lookup, so if the lookup throws, the getter still
                ' returns the new key while Image keeps its old value.
                m_EvrovanImageKey = value
                If UtilString.IsStringLeer(m_EvrovanImageKey) = True Then
                    Me.Image = Nothing
                Else
                    Dim oBilderCore As New Quatero.Basis.FormsCore.BilderCore
                    Me.Image = oBilderCore.ImageListMenueImage.Images(m_EvrovanImageKey)

                End If
            Catch ex As Exception
            End Try


        End Set
    End Property

#Region "Membervariablen"

    Private m_EvrovanImageKey As String

#End Region

End Class
