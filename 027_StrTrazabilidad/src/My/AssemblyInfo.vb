Imports System.Reflection

' The program's identity: its title (shown in the main window's caption) and the version that the
' system database's T_Version is compared with at start.
<Assembly: AssemblyTitle("StrTrazabilidad")>
<Assembly: AssemblyProduct("StrTrazabilidad")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
' Its tests reach the start module (ModInicio is Friend).
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("StrTrazabilidad.Tests")>
