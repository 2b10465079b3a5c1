Imports System.Reflection
Imports System.Runtime.InteropServices

' Die Werte, die My.Application.Info liest (Titel, Beschreibung, Version).
<Assembly: AssemblyTitle("Reaktionstest")>
<Assembly: AssemblyDescription("Reaktionstest für Fahrer: misst Reaktions- und Umsetzzeit mit dem Pedal-Messgerät und berechnet daraus den Anhalteweg.")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("Reaktionstest")>
<Assembly: AssemblyCopyright("Copyright © 2017")>
<Assembly: AssemblyTrademark("")>
<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Tests")>
