using System.Reflection;
using System.Runtime.CompilerServices;

[assembly: AssemblyTitle("GalreRen ITeR 2024")]
[assembly: AssemblyVersion("26.3.0.8")]
