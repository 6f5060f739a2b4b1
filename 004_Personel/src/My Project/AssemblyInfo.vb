' Assembly attributes (GenerateAssemblyInfo is off).
Imports System.Reflection
<Assembly: AssemblyTitle("Personel")>
<Assembly: AssemblyProduct("Personel")>
