Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Resources

<Assembly: AssemblyTitle("HYPROP")>
<Assembly: AssemblyDescription("Evaluation of evaporation measurements into soil hydraulic properties")>
<Assembly: AssemblyProduct("HYPROP")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("3.0.0.0")>
<Assembly: AssemblyFileVersion("3.0.0.0")>
<Assembly: NeutralResourcesLanguage("en")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("HYPROP.Tests")>
