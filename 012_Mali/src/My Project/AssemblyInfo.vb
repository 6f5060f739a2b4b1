' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Mali")>
<Assembly: AssemblyProduct("Mali")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
