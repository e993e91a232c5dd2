' EXAMPLE of the host's part (the MS Access front end can't be had here). It does what Access does
' with a part's COM class: creates it by its class name, hands it the Access application (the
' stand-in of stubs/AccessInterop) and the connection string through the class's own init method,
' if it has one, and calls the method named on the command line.
'   mono AccessHost.exe <part.dll> <class> <method> [arguments...]
'   e.g. mono bin/AccessHost/AccessHost.exe bin/QuateroToolsAccess/Quatero.Tools.Access.dll Quatero.Tools.Access.InteropStart OpenFormUmrechner
Imports System.Reflection

Module Program

    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("AccessHost <part.dll> <class> <method> [arguments...]")
            Return 2
        End If
        ' As .NET outside a debugger: no check of calls to a window's handle from another thread. The parts switch the
        ' check back on after their own calls, and Mono's X11 driver, unlike Windows, reads the windows of every thread
        ' in any thread's message loop (the parts' DoEvents and the host's own), so the host keeps it off.
        Dim ohnePruefung As New Threading.Thread(Sub()
                                                    Do
                                                        Control.CheckForIllegalCrossThreadCalls = Debugger.IsAttached
                                                        Threading.Thread.Sleep(5)
                                                    Loop
                                                End Sub) With {.IsBackground = True}
        ohnePruefung.Start()
        Dim teil As Assembly = Assembly.LoadFrom(args(0))
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e) As Assembly
                Dim datei = IO.Path.Combine(IO.Path.GetDirectoryName(args(0)), New AssemblyName(e.Name).Name & ".dll")
                Return If(IO.File.Exists(datei), Assembly.LoadFrom(datei), Nothing)
            End Function
        Dim verbindung As String = GetSetting("Evrovan", "Pfade", "ODBC_Connect", "")
        ' The macros of the front end's database that the parts call back.
        Dim access As Microsoft.Office.Interop.Access.Application = CreateObject("Access.Application")
        access.Makros("AccessGetADOConnection") = Function(a) verbindung
        access.Makros("GetAccessCurrentProject") = Function(a) IO.Path.GetDirectoryName(IO.Path.GetFullPath(args(0)))
        ' The front end's company (the registry key of all settings): the one the part's init names as its default,
        ' else none, and the base reads "Evrovan".
        Dim firma As String = ""
        access.Makros("GetRegistryFirma") = Function(a) firma
        ' In the front end the base (Quatero.Basis.App) already holds the Access application, which
        ' the first part's Init handed to it; classes without an init of their own rely on that,
        ' their constructors too.
        Dim typ As Type = teil.GetType(args(1), True)
        Dim basis As Type = Type.GetType("Quatero.Basis.App, Quatero.Basis")
        If basis IsNot Nothing AndAlso Not {"Init", "setAccessObject", "setConnectionString"}.Any(Function(n) typ.GetMethod(n, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase) IsNot Nothing) Then basis.GetProperty("AccessApplication").SetValue(Nothing, access)
        Dim klasse As Object = Activator.CreateInstance(typ)
        For Each init In {"Init", "setAccessObject", "setConnectionString"}
            Dim m As MethodInfo = klasse.GetType.GetMethod(init, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If m IsNot Nothing Then
                For Each p In m.GetParameters.Where(Function(x) x.IsOptional AndAlso x.Name.Contains("Firma"))
                    firma = CStr(p.DefaultValue)
                Next
                ' A string is the connection, unless it names the registry company (then the part's own default).
                m.Invoke(klasse, m.GetParameters.Select(Function(p) If(p.ParameterType Is GetType(String) AndAlso Not (p.IsOptional AndAlso p.Name.Contains("Firma")), CObj(verbindung), If(p.IsOptional, p.DefaultValue, access))).ToArray)
            End If
        Next
        If basis IsNot Nothing AndAlso basis.GetProperty("AccessApplication").GetValue(Nothing) Is Nothing Then basis.GetProperty("AccessApplication").SetValue(Nothing, access)
        ' A callback that the front end would hand (a delegate parameter the command line can't give) stays Nothing.
        Dim argumente As New List(Of Object)(args.Skip(3))
        Dim aufruf = klasse.GetType.GetMethods.FirstOrDefault(Function(x) x.Name.Equals(args(2), StringComparison.OrdinalIgnoreCase) AndAlso x.GetParameters.Length > argumente.Count)
        If aufruf IsNot Nothing Then
            For Each p In aufruf.GetParameters.Skip(argumente.Count).TakeWhile(Function(x) GetType([Delegate]).IsAssignableFrom(x.ParameterType))
                argumente.Add(Nothing)
            Next
        End If
        ' Mono's reflection finds no member whose name holds a letter beyond ASCII once it ignores case, as Visual Basic's
        ' late binding always does (CallByName throws MissingMemberException); such a method is invoked directly.
        Dim direkt = klasse.GetType.GetMethods.FirstOrDefault(Function(x) x.Name.Equals(args(2), StringComparison.OrdinalIgnoreCase) AndAlso x.GetParameters.Length = argumente.Count)
        Dim ergebnis As Object = If(direkt IsNot Nothing AndAlso args(2).Any(Function(c) AscW(c) > 127),
            direkt.Invoke(klasse, argumente.Select(Function(a, i) If(a Is Nothing, Nothing, Convert.ChangeType(a, direkt.GetParameters(i).ParameterType))).ToArray),
            CallByName(klasse, args(2), CallType.Method, argumente.ToArray))
        If ergebnis IsNot Nothing Then Console.WriteLine(ergebnis)
        ' Access keeps running while the part's forms are open (on this thread or the parts' own); so does the host.
        Dim bis As Date = Now.AddSeconds(2)
        Do While Now < bis OrElse Application.OpenForms.Count > 0
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return 0
    End Function

End Module
