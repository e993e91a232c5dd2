Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Keeps a secret setting (a password) unreadable in the settings table: AES-256 with a key and
    ''' vector derived from the program's passphrase, Base64 text out. Entschlüsseln gives "" for an
    ''' empty or unreadable value.
    ''' </summary>
    Public NotInheritable Class AES256Crypter
        Private Const Passphrase As String = "Belletra.Basis.Vorgaben"
        Private Shared ReadOnly Salt As Byte() = Encoding.UTF8.GetBytes("Belletra.AES256")

        Private Shared Function NeuerAes() As Aes
            Dim A = Aes.Create()
            Using K As New Rfc2898DeriveBytes(Passphrase, Salt, 1000)
                A.Key = K.GetBytes(32)
                A.IV = K.GetBytes(16)
            End Using
            Return A
        End Function

        Public Shared Function Verschlüsseln(Text As String) As String
            If String.IsNullOrEmpty(Text) Then Return ""
            Using A = NeuerAes(), T = A.CreateEncryptor()
                Dim Daten = Encoding.UTF8.GetBytes(Text)
                Return Convert.ToBase64String(T.TransformFinalBlock(Daten, 0, Daten.Length))
            End Using
        End Function

        Public Shared Function Entschlüsseln(Text As String) As String
            If String.IsNullOrEmpty(Text) Then Return ""
            Try
                Using A = NeuerAes(), T = A.CreateDecryptor()
                    Dim Daten = Convert.FromBase64String(Text)
                    Return Encoding.UTF8.GetString(T.TransformFinalBlock(Daten, 0, Daten.Length))
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class
End Namespace
