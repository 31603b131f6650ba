// Stand-in for Microsoft.Office.Interop.Word (Word reached through COM): no Word runs. A document
// is a .docx read and written through NPOI; saved as PDF it is written as pages holding its text
// (PlainPdf). Only the members the suite calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using NPOI.XWPF.UserModel;

namespace Microsoft.Office.Interop.Word
{
    public enum WdSaveFormat
    {
        wdFormatDocument = 0,
        wdFormatTemplate = 1,
        wdFormatText = 2,
        wdFormatXMLDocument = 12,
        wdFormatDocumentDefault = 16,
        wdFormatPDF = 17,
    }

    public enum WdSaveOptions
    {
        wdDoNotSaveChanges = 0,
        wdSaveChanges = -1,
        wdPromptToSaveChanges = -2,
    }

    public enum WdOriginalFormat
    {
        wdWordDocument = 0,
        wdOriginalDocumentFormat = 1,
        wdPromptUser = 2,
    }

    public class _Application
    {
    }

    public class Application : _Application
    {
        public Application()
        {
            Documents = new Documents(this);
        }

        public Documents Documents { get; }
        /// <summary>
        /// Setting this shows nothing here; in Word it shows the application window.
        /// </summary>
        public bool Visible { get; set; }
        internal Document ActiveDocument { get; set; }

        /// <summary>The insertion point: the start of the active document.</summary>
        public Selection Selection { get { return new Selection(this); } }

        public void Quit(ref object SaveChanges, ref object OriginalFormat, ref object RouteDocument)
        {
            foreach (var d in Documents.Open_.ToList()) d.Close(ref SaveChanges, ref OriginalFormat, ref RouteDocument);
        }
    }

    /// <summary>What CreateObject("Word.Application") makes.</summary>
    [ProgId("Word.Application")]
    public class ApplicationClass : Application
    {
    }

    public class Documents : IEnumerable
    {
        private readonly Application application;
        internal readonly List<Document> Open_ = new List<Document>();

        internal Documents(Application application) { this.application = application; }

        public int Count { get { return Open_.Count; } }

        /// <summary>Opens a .docx; of the other arguments none changes what is read.</summary>
        public Document Open(ref object FileName, ref object ConfirmConversions, ref object ReadOnly, ref object AddToRecentFiles,
            ref object PasswordDocument, ref object PasswordTemplate, ref object Revert, ref object WritePasswordDocument,
            ref object WritePasswordTemplate, ref object Format, ref object Encoding, ref object Visible, ref object OpenAndRepair,
            ref object DocumentDirection, ref object NoEncodingDialog, ref object XMLTransform)
        {
            string path = Convert.ToString(FileName);
            XWPFDocument doc;
            // A missing file throws FileNotFoundException here rather than Word's COMException,
            // and NPOI reads only .docx (Office Open XML) files, where Word also opens .doc.
            using (var fs = new FileStream(path, FileMode.Open, FileAccess.Read))
                doc = new XWPFDocument(fs);
            var d = new Document(application, doc, Path.GetFullPath(path));
            // A file that is already open is added again as a second Document, where Word returns
            // the document it already has open.
            Open_.Add(d);
            application.ActiveDocument = d;
            return d;
        }

        public IEnumerator GetEnumerator() { return Open_.ToList().GetEnumerator(); }
    }

    public class _Document
    {
    }

    public class Document : _Document
    {
        private Application application;
        internal XWPFDocument Doc;
        internal int TypedParagraphs;

        /// <summary>An empty document of no application (DocumentClass's constructor).</summary>
        public Document()
        {
            Doc = new XWPFDocument();
        }

        internal Document(Application application, XWPFDocument doc, string fullName)
        {
            this.application = application;
            Doc = doc;
            FullName = fullName;
        }

        public string FullName { get; private set; } = "";

        public void Activate()
        {
            if (application != null) application.ActiveDocument = this;
        }

        /// <summary>Writes a .docx, or with wdFormatPDF a PDF of the document's text.</summary>
        public void SaveAs(ref object FileName, ref object FileFormat, ref object LockComments, ref object Password,
            ref object AddToRecentFiles, ref object WritePassword, ref object ReadOnlyRecommended, ref object EmbedTrueTypeFonts,
            ref object SaveNativePictureFormat, ref object SaveFormsData, ref object SaveAsAOCELetter, ref object Encoding,
            ref object InsertLineBreaks, ref object AllowSubstitutions, ref object LineEnding, ref object AddBiDiMarks)
        {
            string path = Convert.ToString(FileName);
            bool pdf = FileFormat is WdSaveFormat ? (WdSaveFormat)FileFormat == WdSaveFormat.wdFormatPDF
                : FileFormat is int && (int)FileFormat == (int)WdSaveFormat.wdFormatPDF;
            if (pdf)
            {
                PlainPdf.Write(path, Lines());
                return;
            }
            // Any format but wdFormatPDF, .doc and text included, is written as .docx here, unlike
            // Word.
            using (var fs = new FileStream(path, FileMode.Create, FileAccess.Write))
                Doc.Write(fs);
            FullName = Path.GetFullPath(path);
        }

        public void Close(ref object SaveChanges, ref object OriginalFormat, ref object RouteDocument)
        {
            // wdPromptToSaveChanges closes the document unsaved instead of asking, and so does
            // wdSaveChanges on a document with no file name, where Word asks for one.
            bool save = SaveChanges is WdSaveOptions ? (WdSaveOptions)SaveChanges == WdSaveOptions.wdSaveChanges
                : SaveChanges is bool && (bool)SaveChanges;
            if (save && !string.IsNullOrEmpty(FullName))
                using (var fs = new FileStream(FullName, FileMode.Create, FileAccess.Write))
                    Doc.Write(fs);
            if (application != null)
            {
                application.Documents.Open_.Remove(this);
                if (application.ActiveDocument == this) application.ActiveDocument = application.Documents.Open_.LastOrDefault();
            }
        }

        /// <summary>The text, a line per paragraph and per table row (cells joined by tabs).</summary>
        internal IEnumerable<string> Lines()
        {
            for (int i = 0; i < TypedParagraphs; i++) yield return "";
            foreach (var e in Doc.BodyElements)
            {
                var p = e as XWPFParagraph;
                if (p != null) { yield return p.Text; continue; }
                var t = e as XWPFTable;
                if (t != null)
                    foreach (var r in t.Rows)
                        yield return string.Join("\t", r.GetTableCells().Select(c => c.GetText()));
            }
        }
    }

    public class DocumentClass : Document
    {
    }

    public class Selection
    {
        private readonly Application application;

        internal Selection(Application application) { this.application = application; }

        /// <summary>Starts a new paragraph at the insertion point, the start of the active document.</summary>
        public void TypeParagraph()
        {
            var d = application.ActiveDocument;
            // Word raises an error when no document is open; here nothing happens.
            if (d == null) return;
            var body = d.Doc.Document.body;
            var p = body.AddNewP();
            int at = body.Items.IndexOf(p);
            body.Items.RemoveAt(at);
            body.Items.Insert(0, p);
            var kind = body.ItemsElementName[at];
            body.ItemsElementName.RemoveAt(at);
            body.ItemsElementName.Insert(0, kind);
            d.TypedParagraphs++;
        }
    }
}
