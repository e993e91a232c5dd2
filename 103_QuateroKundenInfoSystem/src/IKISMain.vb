''' <summary>
''' A customer information main form that offers fuzzy address search; KISBaumProvider hands it
''' the setting "BaumUngenaueSuche".
''' </summary>
Public Interface IKISMain
    Property UngenaueSuche As Boolean
End Interface
