// Stand-in for DevExpress WinForms: DevExpress.Skins and DevExpress.UserSkins are only imported by the program; these make the namespaces exist.
namespace DevExpress.Skins { internal static class NamespacePlaceholder { } }
namespace DevExpress.UserSkins { internal static class NamespacePlaceholder { } }
