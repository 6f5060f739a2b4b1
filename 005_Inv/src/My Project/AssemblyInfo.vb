' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Inv")>
<Assembly: AssemblyProduct("Inv")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Sale")>
