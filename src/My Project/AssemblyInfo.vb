Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("KasaMiddle")>
<Assembly: AssemblyDescription("Elektronski Sistem Izdavanja Računa (ESIR)")>
<Assembly: AssemblyCompany("ZalvoLix d.o.o.")>
<Assembly: AssemblyProduct("KasaMiddle")>
<Assembly: AssemblyCopyright("Copyright © ZalvoLix d.o.o.")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("2.3.0.0")>
<Assembly: AssemblyFileVersion("2.3.0.0")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("KasaMiddle.Tests")>
