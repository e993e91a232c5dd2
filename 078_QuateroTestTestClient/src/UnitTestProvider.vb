Imports Microsoft.QualityTools.Testing.Fakes
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

Public Class UnitTestProvider

    ''' <summary>
    ''' Sets the program up as company evrovan, module 0. Returns True only when this leaves a
    ''' non-empty connection string.
    ''' </summary>
    Public Shared Function EvrovanProg_ClassInitialize() As Boolean
        Dim ldrProgInit As ProgInit

        ldrProgInit = New ProgInit(New String() {Application.ExecutablePath, "/firma=evrovan", "/modul=0"})

        ldrProgInit.Init()

        Dim IsEntwickungsPC As Boolean
        IsEntwickungsPC = App.IsDebug

        ' Access rights are loaded with the developer flag forced on, and the earlier value is
        ' written back afterwards. The registry is written even when the flag was already True.
        SetIsDebug(True)
        ldrProgInit.InitZugriffRecht()
        SetIsDebug(IsEntwickungsPC)


        Application.EnableVisualStyles()

        Return UtilString.IsStringLeer(Datenbank.SqlConnect.ConnectionString) = False

    End Function

    Public Shared Sub SetIsDebug(ByVal Value As Boolean)
        RegistryBool.SaveSetting(RegistrySection.EXEFiles, "EntwicklungsPC_IsDebug", Value)
    End Sub

    ''' <summary>
    ''' Returns the Form Fake DialogResult = OK.
    ''' </summary>
    ''' <value>
    ''' A delegate that returns DialogResult.OK.
    ''' </value>
    Public Shared ReadOnly Property FakeForm_DialogResult_OK() As FakesDelegates.Func(Of Form, DialogResult)
        Get
            Return Function(this As Windows.Forms.Form)
                       Return DialogResult.OK
                   End Function
        End Get
    End Property

    ''' <summary>
    ''' Returns the Form Fake DialogResult = Cancel.
    ''' </summary>
    ''' <value>
    ''' A delegate that returns DialogResult.Cancel.
    ''' </value>
    Public Shared ReadOnly Property FakeForm_DialogResult_Cancel() As FakesDelegates.Func(Of Form, DialogResult)
        Get
            Return Function(this As Windows.Forms.Form)
                       Return DialogResult.Cancel
                   End Function
        End Get
    End Property
End Class
