' Assembly attributes (GenerateAssemblyInfo is off): Mali and the start use RP's Friend forms.
Imports System.Runtime.CompilerServices
Imports System.Reflection
<Assembly: AssemblyTitle("RP")>
<Assembly: AssemblyProduct("RP")>
<Assembly: InternalsVisibleTo("Mali")>
<Assembly: InternalsVisibleTo("TotalSystem")>
<Assembly: InternalsVisibleTo("Tests")>
