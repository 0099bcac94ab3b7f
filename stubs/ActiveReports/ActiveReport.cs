// Stand-in for the ActiveReports 6 report engine's report class (DataDynamics.ActiveReports.ActiveReport):
// the root component of a report; here it only carries the layout file's root values.
namespace DataDynamics.ActiveReports
{
    public class ActiveReport : System.ComponentModel.Component
    {
    }
}

namespace SmartAssembly.Attributes
{
    // Stand-in for the SmartAssembly obfuscator's marker attribute: it only marks a type to keep its name.
    [System.AttributeUsage(System.AttributeTargets.Class | System.AttributeTargets.Interface | System.AttributeTargets.Struct)]
    public sealed class DoNotObfuscateTypeAttribute : System.Attribute
    {
    }
}
