Imports System.Reflection
Imports System.Runtime.InteropServices

' Les informations générales relatives à un assemblage dépendent de 
' l'ensemble d'attributs suivant. Modifiez les valeurs de lorvodor attributs 
' pour modifier les informations associées à un assemblage.

' Vérifiez les valeurs des attributs de l'assembly

<Assembly: AssemblyTitle("LORVODOR.MigrerDossiers")> 
<Assembly: AssemblyDescription("")> 
<Assembly: AssemblyCompany("Microsoft")> 
<Assembly: AssemblyProduct("LORVODOR.MigrerDossiers")> 
<Assembly: AssemblyCopyright("Copyright © Microsoft 2012")> 
<Assembly: AssemblyTrademark("")> 

<Assembly: ComVisible(False)>

'Le GUID suivant concerne l'ID de la typelib si ce projet est exposé à COM
<Assembly: Guid("065a16b7-d991-460b-bf30-4deabeb45798")> 

' Les informations de version pour un assemblage se composent des quatre valeurs suivantes :
'
'      Version principale
'      Version secondaire 
'      Numéro de build
'      Révision
'
' Vous pouvez spécifier toutes les valeurs ou indiquer les numéros de build et de révision par défaut 
' en utilisant '*', comme indiqué ci-dessous :
' <Assembly: AssemblyVersion("1.0.*")> 

<Assembly: AssemblyVersion("3.0.7.8")> 
<Assembly: AssemblyFileVersion("3.0.7.8")> 
