''' <summary>
''' Callback signature that receives the newly created Adresse as its only argument.
''' </summary>
Public Delegate Sub DelAdresseAngelegt(ByVal nAdrNeu As Adresse)
