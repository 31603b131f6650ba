// Stand-in for the DotNetBar namespaces that the suite's files import but take no type from
// (AdvTree, Rendering, Metro, SuperGrid, Keyboard, Layout, Editors.DateTimeAdv, ...): each holds
// one internal marker so that the import resolves.
namespace DevComponents.AdvTree { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.Rendering { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.Metro { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.SuperGrid { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.SuperGrid.Style { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.Keyboard { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.Layout { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.PivotGaugeAllSchemas { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar.Editors { internal static class NamespaceMarker { } }
namespace DevComponents.DotNetBar2 { internal static class NamespaceMarker { } }
namespace DevComponents.Editors.DateTimeAdv { internal static class NamespaceMarker { } }
