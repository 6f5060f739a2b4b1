' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Buy")>
<Assembly: AssemblyProduct("Buy")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Tests")>
