using System.Reflection;

[assembly: AssemblyTitle("Interop.ZTVXSuite")]
[assembly: AssemblyVersion("4.0.0.0")]
