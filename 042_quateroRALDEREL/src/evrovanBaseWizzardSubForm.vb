''' <summary>
''' Base class for wizard steps: each step reports whether it can move forward or back, gives its
''' step title, and says which step comes next or before it. By default a step refuses both moves
''' and names no neighbour. ExecuteWeiter and ExecuteZurück read the currently shown step through
''' ParentWizzard and act only if that step allows the move. They then install the returned step as
''' the wizard's WizzardSubForm and set the forward and back buttons' visibility from the new step.
''' </summary>
Public Class evrovanBaseWizzardSubForm
    Inherits Form
    Public Property ParentWizzard() As frmWizzard

    Public Overridable Function WeiterMöglich() As Boolean
        Return False
    End Function

    Public Overridable Function ZurückMöglich() As Boolean
        Return False
    End Function

    Public Overridable Function BezeichnungWizzardSchritt() As String
        Return ""
    End Function

    Public Overridable Function NextForm() As evrovanBaseWizzardSubForm
        Return Nothing
    End Function

    Public Overridable Function PrevForm() As evrovanBaseWizzardSubForm
        Return Nothing
    End Function

    Public Overridable Sub ExecuteWeiter()
        Dim myWizard = TryCast(ParentWizzard.SubForm.SubForm, evrovanBaseWizzardSubForm)
        If myWizard IsNot Nothing AndAlso myWizard.WeiterMöglich() Then
            Dim nextFrm = myWizard.NextForm
            ParentWizzard.WizzardSubForm = nextFrm
            ParentWizzard.cmdZurück.Visible = True
            ParentWizzard.cmdWeiter.Visible = nextFrm.WeiterMöglich
        End If
    End Sub

    Public Overridable Sub ExecuteZurück()
        Dim myWizard = TryCast(ParentWizzard.SubForm.SubForm, evrovanBaseWizzardSubForm)
        If myWizard IsNot Nothing AndAlso myWizard.ZurückMöglich() Then
            Dim prevfrm = myWizard.PrevForm
            ParentWizzard.WizzardSubForm = prevfrm
            ParentWizzard.cmdZurück.Visible = prevfrm.ZurückMöglich
            ParentWizzard.cmdWeiter.Visible = True
        End If
    End Sub

End Class
