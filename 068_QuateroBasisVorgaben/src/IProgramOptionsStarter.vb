''' <summary>
''' Declares two distinct contracts with the same OpenProgramOptions signature, plus the
''' navigation-tree enum and the argument-less close callback they take. ProgramOptionsAufruf casts
''' a dynamically loaded object to one or the other depending on program mode, so the loaded class
''' must implement the interface its branch casts to.
''' </summary>
Public Interface IProgramOptionsStarter
       Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String, ByVal Dialog As Boolean, ByVal CloseCallback As DelVorgabeMainFormClosedCallback, ByVal NavBaum As ProgramOptionsNavBaum)
   End Interface

   Public Interface IProgramOptionsVorgabenAufruf
       Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String, ByVal Dialog As Boolean, ByVal CloseCallback As DelVorgabeMainFormClosedCallback, ByVal NavBaum As ProgramOptionsNavBaum)
   End Interface

   ''' <summary>
   ''' Undefiniert is -1, so 0 already means Evrovan and is not a neutral default.
   ''' </summary>
   Public Enum ProgramOptionsNavBaum
       Undefiniert = -1
       Evrovan = 0
       BelleTra = 1
       Einsatzplaner = 5
       Onlineaufträge = 6
       DataClient = 7
       EvrovanBeta = 10
   End Enum

   Public Delegate Sub DelVorgabeMainFormClosedCallback()
