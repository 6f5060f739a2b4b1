' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Managment")>
<Assembly: AssemblyProduct("Managment")>
