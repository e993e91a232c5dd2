' Holds a set of filter flags in which Alle means no restriction and the nine individual flags
' narrow the selection. The setters keep Alle and the flags in step. Setting Alle True clears
' every flag, and setting a flag True while Alle is True turns Alle off. Clearing a flag while
' Alle is False calls docheck, which turns Alle back on once no flag is set. Each setter raises
' PropertyChanged for its own name, so bound controls follow these cascaded changes.
Option Explicit On
Option Strict On

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Public Class clsDaten_AbschlussDetailParameter
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Declared Private but bound to INotifyPropertyChanged.PropertyChanged, so listeners subscribe
    ''' through the interface; the Friend helper below raises it.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Starts True with every flag False, matching the rule the setters maintain: when Alle is
    ''' True, no flag is set.
    ''' </summary>
    Private m_Alle As Boolean = True
    Public Property Alle() As Boolean
        Get
            Return Me.m_Alle
        End Get
        Set(ByVal value As Boolean)
            ' The field is stored before the flags are cleared, so each cleared flag's setter sees
            ' Alle as True and does not call docheck.
            Me.m_Alle = value
            If value = True Then
                Me.Barzahlung = False
                Me.Telecash = False
                Me.Lastschrift = False
                Me.Geldkarte = False
                Me.Bücherscheck = False
                Me.Kreditkarte = False
                Me.Maestro = False

                Me.EinAuszahlungNichtAusgeben = False
                Me.NurEinAuszahlungAusgeben = False
            Else
                ' Turning Alle off with no flag set is undone at once. docheck sets Alle back to
                ' True, which raises PropertyChanged for Alle, and then this call raises it a
                ' second time with the value already True.
                Me.docheck()
            End If
            Me.PropertyChanged("Alle")

        End Set
    End Property
    Private Sub docheck()
        ' Sets Alle only when all nine flags are False, and never sets it to False.
        If Me.Barzahlung = False And Me.Telecash = False And Me.Lastschrift = False And Me.Geldkarte = False And Me.Bücherscheck = False And Me.Kreditkarte = False And Me.Maestro = False And Me.EinAuszahlungNichtAusgeben = False And Me.NurEinAuszahlungAusgeben = False Then Me.Alle = True
    End Sub
    Private m_NurEinAuszahlungAusgeben As Boolean
    Public Property NurEinAuszahlungAusgeben() As Boolean
        Get
            Return Me.m_NurEinAuszahlungAusgeben
        End Get
        Set(ByVal value As Boolean)
            Me.m_NurEinAuszahlungAusgeben = value
            Me.PropertyChanged("NurEinAuszahlungAusgeben")
            ' Trace: with Alle True, setting this flag True sets Alle False, whose setter calls
            ' docheck. docheck finds this flag set and leaves Alle False. The flag's own
            ' notification fires before Alle changes.
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_Barzahlung As Boolean
    Public Property Barzahlung() As Boolean
        Get
            Return Me.m_Barzahlung
        End Get
        Set(ByVal value As Boolean)
            Me.m_Barzahlung = value
            Me.PropertyChanged("Barzahlung")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_Telecash As Boolean
    Public Property Telecash() As Boolean
        Get
            Return Me.m_Telecash
        End Get
        Set(ByVal value As Boolean)
            Me.m_Telecash = value
            Me.PropertyChanged("Telecash")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_Lastschrift As Boolean
    Public Property Lastschrift() As Boolean
        Get
            Return Me.m_Lastschrift
        End Get
        Set(ByVal value As Boolean)
            Me.m_Lastschrift = value
            Me.PropertyChanged("Lastschrift")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_GeldGarte As Boolean
    Public Property Geldkarte() As Boolean
        Get
            Return Me.m_GeldGarte
        End Get
        Set(ByVal value As Boolean)
            Me.m_GeldGarte = value
            Me.PropertyChanged("Geldkarte")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_Bücherscheck As Boolean
    Public Property Bücherscheck() As Boolean
        Get
            Return Me.m_Bücherscheck
        End Get
        Set(ByVal value As Boolean)
            Me.m_Bücherscheck = value
            Me.PropertyChanged("Bücherscheck")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_Kreditkarte As Boolean
    Public Property Kreditkarte() As Boolean
        Get
            Return Me.m_Kreditkarte
        End Get
        Set(ByVal value As Boolean)
            Me.m_Kreditkarte = value
            Me.PropertyChanged("Kreditkarte")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property
    Private m_Maestro As Boolean
    Public Property Maestro() As Boolean
        Get
            Return Me.m_Maestro
        End Get
        Set(ByVal value As Boolean)
            Me.m_Maestro = value
            Me.PropertyChanged("Maestro")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last of the nine flags that docheck tests; its setter follows the same cascade as every
    ''' other flag setter.
    ''' </summary>
    Private m_EinAuszahlungNichtAusgaben As Boolean
    Public Property EinAuszahlungNichtAusgeben() As Boolean
        Get
            Return Me.m_EinAuszahlungNichtAusgaben
        End Get
        Set(ByVal value As Boolean)
            Me.m_EinAuszahlungNichtAusgaben = value
            Me.PropertyChanged("EinAuszahlungNichtAusgeben")
            If value = True And Me.Alle = True Then
                Me.Alle = False
            ElseIf value = False And Me.Alle = False Then
                Me.docheck()
            End If
        End Set
    End Property

End Class
