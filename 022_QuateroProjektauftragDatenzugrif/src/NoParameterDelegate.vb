''' <summary>A call without arguments handed to the dispatcher (Invoke) of the user interface.</summary>
Public Delegate Sub NoParameterDelegate()
