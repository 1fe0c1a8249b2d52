using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

// Information about this assembly is defined by the following attributes. 
// Change them to the values specific to your project.

[assembly: AssemblyTitle("Impresoras")]

[assembly: AssemblyDescription("Centralizamos todas las impresiones necesarias para los distintos módulos que usan impresión, como puede ser JoyaNET.")]

[assembly: AssemblyConfiguration("")]
[assembly: AssemblyCompany("Empresa Ejemplo S.A.")]
[assembly: AssemblyProduct("Gestion Comercial C10")]
[assembly: AssemblyCopyright("© 2016 Empresa Ejemplo S.A.")]
[assembly: AssemblyTrademark("Empresa Ejemplo S.A.")]
[assembly: AssemblyCulture("")]

// This sets the default COM visibility of types in the assembly to invisible.
// If you need to expose a type to COM, use [ComVisible(true)] on that type.
[assembly: ComVisible(false)]

// The assembly version has following format :
//
// Major.Minor.Build.Revision
//
// You can specify all values by your own or you can build default build and revision
// numbers with the '*' character (the default):

[assembly: AssemblyVersion("1.0.0.0")]
