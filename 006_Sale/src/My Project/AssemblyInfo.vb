' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Sale")>
<Assembly: AssemblyProduct("Sale")>
