' Les informations générales relatives à un assembly dépendent de
' l'ensemble d'attributs suivant. Ce sont elles que montre My.Application.Info.

<Assembly: System.Reflection.AssemblyTitle("Licence")>
<Assembly: System.Reflection.AssemblyDescription("Licence des applications : jeton de protection et clés")>
<Assembly: System.Reflection.AssemblyCompany("")>
<Assembly: System.Reflection.AssemblyProduct("Licence")>
<Assembly: System.Reflection.AssemblyCopyright("Copyright © 2026")>
<Assembly: System.Reflection.AssemblyTrademark("")>

<Assembly: System.Runtime.InteropServices.ComVisible(False)>

<Assembly: System.Reflection.AssemblyVersion("1.0.0.0")>
<Assembly: System.Reflection.AssemblyFileVersion("1.0.0.0")>

' Les tests appellent les routines du module Fonctions et les variables globales.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Licence.Tests")>
