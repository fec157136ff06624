Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

' Application.ProductName is the product here; it also names the log files and the resource sets
' (ProductName & ".ReportDynamic"). The version is x.y.<days since 2000-01-01>.<seconds since
' midnight / 2>, the form the outdated-version check decodes, so the build date is part of it.
<Assembly: AssemblyTitle("cynedex")>
<Assembly: AssemblyDescription("")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("cynedex")>
<Assembly: AssemblyCopyright("")>
<Assembly: AssemblyTrademark("")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("1.0.*")>

<Assembly: InternalsVisibleTo("cynedex.Tests")>
