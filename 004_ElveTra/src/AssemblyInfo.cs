using System.Reflection;
using System.Runtime.CompilerServices;

// Information about this assembly is defined by the following attributes.

[assembly: AssemblyTitle("GalreRen ITeR 2024")]
[assembly: AssemblyDescription("It is a software for GALREREN Customers Only. This software is used for preparing ITR of clients.")]
[assembly: AssemblyConfiguration("")]
[assembly: AssemblyCompany("Contoso Tax Software")]
[assembly: AssemblyProduct("GalreRen ITeR 2024")]
[assembly: AssemblyCopyright("Copyright © Contoso Tax Software 2016, 2024")]
[assembly: AssemblyTrademark("GalreRen ITeR 2024")]
[assembly: AssemblyCulture("")]

// The assembly version has the format "{Major}.{Minor}.{Build}.{Revision}".

[assembly: AssemblyVersion("26.3.0.8")]

// The tests set the module's settings (database, assessee, year) as frmMain does.
[assembly: InternalsVisibleTo("ElveTra.Tests")]
