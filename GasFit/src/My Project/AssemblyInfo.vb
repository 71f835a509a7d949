Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("GasFit")>
<Assembly: AssemblyDescription("GasFit System")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("GasFit System")>
<Assembly: AssemblyCopyright("Copyright © GasFit System")>
<Assembly: AssemblyTrademark("GasFit System")>

<Assembly: ComVisible(False)>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("GasFit.Tests")>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
