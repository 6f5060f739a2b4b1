' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Sale")>
<Assembly: AssemblyProduct("Sale")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("RP")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Mali")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Tests")>
