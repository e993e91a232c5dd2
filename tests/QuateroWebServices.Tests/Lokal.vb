Imports QuateroServiceSoap
Imports Xunit

' The services share one listener: server number 1 (016) and 11 (107) are the code's web server on
' this machine, http://localhost:8080/SHKConnect/.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Lokal
    Public ReadOnly Host As New SoapHost("http://localhost:8080/SHKConnect/")
End Module
