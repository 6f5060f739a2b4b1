' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Config")>
<Assembly: AssemblyProduct("Config")>
