Imports System.Reflection
Imports System.Runtime.InteropServices

' Les informations générales relatives à un assembly dépendent de
' l'ensemble d'attributs suivant. Ce sont elles que montre My.Application.Info.

<Assembly: AssemblyTitle("JaldaVan")>
<Assembly: AssemblyDescription("Contrôles utilisateur : panneau d'aide et historique des versions")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("JaldaVan")>
<Assembly: AssemblyCopyright("Copyright © 2026")>
<Assembly: AssemblyTrademark("")>

<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
