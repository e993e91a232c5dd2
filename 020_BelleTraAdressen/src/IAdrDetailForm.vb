' Contract a detail form implements to display an Adresse and pass edits back.
Imports Quatero.Basis.Datenbank

Public Interface IAdrDetailForm

    Sub ShowAdresse(ByVal nAdresse As Adresse)
    Property Adresse As Adresse
    Property SqlRe As SqlConnectResult

    Sub SetDataChangesToMain()
    Sub RefreshAfterCancel()


End Interface
