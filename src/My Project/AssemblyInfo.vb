Imports System.Reflection
Imports System.Runtime.InteropServices

' General information about the assembly, read by the splash screen and the report's Version
' parameter (My.Application.Info).

<Assembly: AssemblyTitle("e-Flow")>
<Assembly: AssemblyDescription("Selección de difusores de aire")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("e-Flow")>
<Assembly: AssemblyCopyright("Copyright © 2015")>
<Assembly: AssemblyTrademark("")>

<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>

' The tests reach the program's Friend modules and forms.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("eFlow.Tests")>
