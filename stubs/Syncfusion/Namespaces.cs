// Stand-in for the other Syncfusion namespaces that the callers import but take nothing from (not to be had here):
// each holds one internal marker so that the namespace exists for the `using` lines.
namespace Syncfusion.Compression { internal static class NamespaceMarker { } }
namespace Syncfusion.Compression.Zip { internal static class NamespaceMarker { } }
namespace Syncfusion.Drawing { internal static class NamespaceMarker { } }
namespace Syncfusion.OfficeChart { internal static class NamespaceMarker { } }
namespace Syncfusion.Office2007PptxParser.Implementation { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIOToDocConversion { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIO.Rendering { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIO.ReaderWriter { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIO.ReportEngine { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIO.DLS.XML { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIO.DLS.Drawing { internal static class NamespaceMarker { } }
namespace Syncfusion.Pdf.Graphics { internal static class NamespaceMarker { } }
namespace Syncfusion.Pdf.Interactive { internal static class NamespaceMarker { } }
namespace Syncfusion.Pdf.Tables { internal static class NamespaceMarker { } }
namespace Syncfusion.Pdf.Grid { internal static class NamespaceMarker { } }
namespace Syncfusion.Pdf.AcroForms { internal static class NamespaceMarker { } }
namespace Syncfusion.Pdf.Barcode { internal static class NamespaceMarker { } }
namespace Syncfusion.Windows.Forms.Tools { internal static class NamespaceMarker { } }
namespace Syncfusion.Windows.Forms.Diagram { internal static class NamespaceMarker { } }
// named only by alias lines (`using Application = Syncfusion.DocIO.DLS.Application;`) that nothing uses: as namespaces
// they do not clash with System.Windows.Forms.Application or System.Converter where Syncfusion.DocIO.DLS is imported
namespace Syncfusion.DocIO.DLS.Application { internal static class NamespaceMarker { } }
namespace Syncfusion.DocIO.DLS.Converter { internal static class NamespaceMarker { } }
