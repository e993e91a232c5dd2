' The assembly's description and copyright, which the About window shows beside the version (About_Load).
Imports System.Reflection

<Assembly: AssemblyDescription("GALRIVIK")>
<Assembly: AssemblyCopyright("Copyright ©")>
