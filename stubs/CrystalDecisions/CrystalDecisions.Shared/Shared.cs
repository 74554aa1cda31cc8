// Stand-in for the outside library CrystalDecisions.Shared (Crystal Reports), written from the
// program's callers: only the types and members that the program uses.
namespace CrystalDecisions.Shared
{
    /// <summary>Formats a report can be exported to. The stand-in writes every format as text.</summary>
    public enum ExportFormatType
    {
        PortableDocFormat
    }

    /// <summary>Named by the typed reports' toolbox attributes only.</summary>
    public class ExportOptions
    {
    }

    /// <summary>The request handed to ICachedReport.GetCustomizedCacheKey.</summary>
    public class RequestContext
    {
    }
}
