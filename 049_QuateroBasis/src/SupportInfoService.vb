''' <summary>
''' At construction, the class loads a provider through Datentypen.ClassLoader from a strong-named
''' assembly, a fixed DLL path and a type name. It casts the instance to the nested
''' ISupportInfoProvider interface, so an instance that does not implement it throws
''' InvalidCastException. SendSupportInformation does nothing when no provider is held. Otherwise it
''' asks the provider whether sending is due, sends, and logs today's short date only when the send
''' reports success.
''' </summary>
Public Class SupportInfoService

    Private _SupportInfoProv As ISupportInfoProvider

    Public Sub New()
        _SupportInfoProv = CreateSupportInfoProvider()
    End Sub

    Private Function CreateSupportInfoProvider() As ISupportInfoProvider
        With New Datentypen.ClassLoader("Quatero.Service, Version=1.0.0.0, Culture=neutral, PublicKeyToken=4422349ba8916ed3",
                             "C:\quatero.net\DLLs\Quatero.Service.dll",
                             "Quatero.Service.SupportInfoProvider")
            Return DirectCast(.GetInctance(), ISupportInfoProvider)
        End With
    End Function

    Public Sub SendSupportInformation()
        If _SupportInfoProv IsNot Nothing Then
            If _SupportInfoProv.CheckSendInformationNow Then
                If _SupportInfoProv.SendSupportInformation() Then
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, "SendSpInfo_SendenErfolgreich:" + Date.Today.ToShortDateString, ProgLog.Wichtigkeit.nicht_zugewiesen)
                End If
            End If
        End If
    End Sub
    Public Interface ISupportInfoProvider
        Function CheckSendInformationNow() As Boolean
        Function SendSupportInformation() As Boolean
        Property ApplicationKey As String
    End Interface

End Class
