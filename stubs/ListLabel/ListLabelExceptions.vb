' STAND-IN (part of the List & Label stand-in): the exceptions that callers catch around a print,
' export or design job. ListLabelException is the base of the engine's errors;
' LL_User_Aborted_Exception is the one for a job the user cancelled.
Namespace Global.combit.ListLabel25

    Public Class ListLabelException
        Inherits System.Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class LL_User_Aborted_Exception
        Inherits ListLabelException

        Public Sub New()
            MyBase.New("Der Druck wurde abgebrochen.")
        End Sub
    End Class

End Namespace
