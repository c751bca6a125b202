using System.Reflection;

[assembly: AssemblyTitle("Interop.AlmeFen")]
[assembly: AssemblyVersion("4.0.0.0")]
