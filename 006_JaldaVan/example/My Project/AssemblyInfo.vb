Imports System.Reflection

' Informations de l'exemple : PanelAide les montre par My.Application.Info et Application.ProductVersion.

<Assembly: AssemblyTitle("Exemple JaldaVan")>
<Assembly: AssemblyDescription("Exemple du panneau d'aide JaldaVan")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("Exemple JaldaVan")>
<Assembly: AssemblyCopyright("Copyright © 2026")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
