Imports System.Reflection
Imports System.Runtime.InteropServices

' General Information about an assembly is controlled through the following
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.

<Assembly: AssemblyTitle("EasyAD")>
<Assembly: AssemblyDescription("Browses an Active Directory forest")>
<Assembly: AssemblyCompany("LorveNo")>
<Assembly: AssemblyProduct("EasyAD")>
<Assembly: AssemblyCopyright("© Copyright LorveNo 2020. All Rights Reserved.")>
<Assembly: AssemblyTrademark("")>

<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>

<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("EasyAD.Tests")>
