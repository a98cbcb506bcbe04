Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("elraVia")>
<Assembly: AssemblyDescription("Contabilidad")>
<Assembly: AssemblyCompany("elraVia")>
<Assembly: AssemblyProduct("elraVia")>
<Assembly: AssemblyCopyright("Copyright © elraVia 2026")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("elraVia.Tests")>
