Imports System.Reflection
Imports System.Runtime.InteropServices

' Licensing.Product_Title reads the title and Licensing.GUID the Guid: the registry keys and the
' dialogs' captions are made from them.

<Assembly: AssemblyTitle("Organize Now 2005")> 
<Assembly: AssemblyDescription("Sorts the files of chosen folders into sub-folders by extension.")> 
<Assembly: AssemblyCompany("Sample Vendor")> 
<Assembly: AssemblyProduct("Organize Now 2005")> 
<Assembly: AssemblyCopyright("©2005 Sample Vendor")> 
<Assembly: ComVisible(False)> 
<Assembly: Guid("7AABF528-693B-41A8-8195-50839A35BC3D")> 
<Assembly: AssemblyVersion("1.0.0.0")> 
<Assembly: AssemblyFileVersion("1.0.0.0")> 
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("OrganizeNow2005.Tests")> 
