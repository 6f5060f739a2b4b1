' Assembly attributes (GenerateAssemblyInfo is off): the parts above InvAcc use its Friend modules and forms.
Imports System.Runtime.CompilerServices
Imports System.Reflection
<Assembly: AssemblyTitle("InvAcc")>
<Assembly: AssemblyProduct("InvAcc")>
<Assembly: InternalsVisibleTo("Salary")>
<Assembly: InternalsVisibleTo("Personel")>
<Assembly: InternalsVisibleTo("Inv")>
<Assembly: InternalsVisibleTo("Sale")>
<Assembly: InternalsVisibleTo("RP")>
<Assembly: InternalsVisibleTo("Mali")>
<Assembly: InternalsVisibleTo("Asset")>
<Assembly: InternalsVisibleTo("Buy")>
<Assembly: InternalsVisibleTo("Config")>
<Assembly: InternalsVisibleTo("Managment")>
<Assembly: InternalsVisibleTo("TotalSystem")>
<Assembly: InternalsVisibleTo("Tests")>
