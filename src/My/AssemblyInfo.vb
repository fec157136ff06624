Imports System.Runtime.CompilerServices

<Assembly: InternalsVisibleTo("cynedex.Tests")>
