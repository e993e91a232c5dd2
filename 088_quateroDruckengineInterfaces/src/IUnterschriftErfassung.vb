''' <summary>
''' Signature capture results: image file, signer name, mail recipient, send and print flags, copy
''' count, and saving to a file.
''' </summary>
Public Interface IUnterschriftErfassung

    Function GetBilddatei() As String
    Function GetNameUnterschrift() As String
    Function GetEmailEmpfänger() As String
    Function EmailSenden() As Boolean
    Function AusdruckNachUnterschriftErfassung() As Boolean
    Function AusdruckNachUnterschriftErfassung_Kopien() As Integer

    Sub SaveAs(Dateiname As String)

End Interface
