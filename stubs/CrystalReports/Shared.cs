// A stand-in for the Crystal Reports renderer: CrystalDecisions.Shared, the members the project calls.
[assembly: System.CLSCompliant(true)]

namespace CrystalDecisions.Shared
{
    /// <summary>Formats ExportToDisk writes.</summary>
    public enum ExportFormatType
    {
        PortableDocFormat
    }

    /// <summary>Named only as the owner of the toolbox bitmap of the Cached* components.</summary>
    public class ExportOptions
    {
    }

    /// <summary>The request handed to ICachedReport.GetCustomizedCacheKey.</summary>
    public class RequestContext
    {
    }
}
