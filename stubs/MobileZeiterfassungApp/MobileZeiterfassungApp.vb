' STAND-IN: the exchange library of the mobile time-recording app (its cloud account, the times
' booked on the phones, the app starter), not to be had here. It has no account to sign in to: no
' password is stored, the login never succeeds, no times come in and nothing is locked, so the time
' recording runs as it does for a customer without the app.
Namespace Global.Quatero.MobileZeiterfassungApp.Allgemein

    Public Class ZFAppAustauschProvider
        ''' <summary>Raised when times arrive from the app; never, as there is no account.</summary>
        Public Event ZeitenEmpfangen As EventHandler

        Public Sub New(ByVal anmelden As Boolean)
        End Sub

        ''' <summary>The stored app password: none.</summary>
        Public Shared Function GetPWD() As String
            Return ""
        End Function

        Public ReadOnly Property LoginErfolgreich As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Marks the given times as taken over in the cloud; without an account nothing is marked.</summary>
        Public Function SperreZeiten(ByVal sperren As Boolean, ByVal ids As System.Collections.Generic.List(Of String)) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>Takes the app's times into the database; with no account there are none.</summary>
    Public Class AutoMobZeiterfImport
        Private provider As ZFAppAustauschProvider

        Public Sub New(ByVal connectionString As String)
        End Sub

        Public Sub SetAustauschProvider(ByVal provider As ZFAppAustauschProvider)
            Me.provider = provider
        End Sub

        Public Sub ImportZeiten()
        End Sub
    End Class

End Namespace

Namespace Global.Quatero.MobileZeiterfassungApp.Starter

    ''' <summary>Opens the app's administration; not to be had here, so it says so.</summary>
    Public Class MobileZeStarter
        Public Sub OpenMobileZeiterfassung()
            System.Windows.Forms.MessageBox.Show("Die mobile Zeiterfassung ist nicht installiert.")
        End Sub
    End Class

End Namespace
