// Stand-in for Crystal Reports, namespace CrystalDecisions.Shared: the logon and parameter types the
// program and the generated report classes name.
namespace CrystalDecisions.Shared
{
    public class ConnectionInfo
    {
        public string ServerName { get; set; }

        public string DatabaseName { get; set; }

        public string UserID { get; set; }

        public string Password { get; set; }
    }

    public class TableLogOnInfo
    {
        public ConnectionInfo ConnectionInfo { get; set; }
    }

    public interface IParameterField
    {
    }

    public class ParameterDiscreteValue
    {
        public object Value { get; set; }
    }

    // Named only by the generated Cached* classes' ToolboxBitmap attribute.
    public class ExportOptions
    {
    }

    public class RequestContext
    {
    }
}
