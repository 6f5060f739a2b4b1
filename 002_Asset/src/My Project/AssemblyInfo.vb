' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Asset")>
<Assembly: AssemblyProduct("Asset")>
