' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Salary")>
<Assembly: AssemblyProduct("Salary")>
