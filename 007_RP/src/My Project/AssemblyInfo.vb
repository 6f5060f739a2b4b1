' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("RP")>
<Assembly: AssemblyProduct("RP")>
