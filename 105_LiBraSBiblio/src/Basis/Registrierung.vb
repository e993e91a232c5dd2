''' <summary>
''' The LiBraS licence as the settings hand it on (GlobalVar.LiBraSRegistierung). No licence data can
''' be had here, so the check stays in force and refuses: the book-trade functions it guards stay
''' locked.
''' </summary>
Public Class Registrierung
    ''' <summary>True only for a licensed book-trade program; never granted here.</summary>
    Public ReadOnly Property isBuchProg As Boolean
        Get
            Return False
        End Get
    End Property
End Class
