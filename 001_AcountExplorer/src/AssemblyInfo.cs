// Assembly attributes of AcountExplorer: 011 uses its ClasslongToChars.
using System.Runtime.CompilerServices;

[assembly: InternalsVisibleTo("ZenriRia")]
