' Assembly attributes (GenerateAssemblyInfo is off): Personel and RP use Salary's Friend modules and frmOrderTest.
Imports System.Runtime.CompilerServices
Imports System.Reflection
<Assembly: AssemblyTitle("Salary")>
<Assembly: AssemblyProduct("Salary")>
<Assembly: InternalsVisibleTo("Personel")>
<Assembly: InternalsVisibleTo("RP")>
