using System.Reflection;

[assembly: AssemblyTitle("Interop.AutomationToolKit")]
[assembly: AssemblyConfiguration("")]
[assembly: AssemblyProduct("Interop.AutomationToolKit")]
[assembly: AssemblyDefaultAlias("Interop.AutomationToolKit")]
[assembly: AssemblyVersion("33.0.0.0")]
[assembly: AssemblyInformationalVersion("33.0.0.0")]
