// Stands in for the Word and Excel host programs (Microsoft.Office.Interop.Word / .Excel): only the six
// types the program names, so that file-level imports of these namespaces shadow no WinForms types.
using System.IO;

namespace Microsoft.Office.Interop.Excel
{
    public class ApplicationClass
    {
        public bool Visible { get; set; }
        public Workbooks Workbooks { get; } = new Workbooks();
    }

    public class Workbooks
    {
        public Workbook Open(string Filename)
        {
            if (!File.Exists(Filename)) throw new FileNotFoundException(null, Filename);
            return new Workbook();
        }
    }

    public class Workbook { }
}

namespace Microsoft.Office.Interop.Word
{
    public class ApplicationClass
    {
        public bool Visible { get; set; }
        public Documents Documents { get; } = new Documents();
    }

    public class Documents
    {
        public Document Open(ref object FileName, ref object ConfirmConversions, ref object ReadOnly, ref object AddToRecentFiles,
            ref object PasswordDocument, ref object PasswordTemplate, ref object Revert, ref object WritePasswordDocument,
            ref object WritePasswordTemplate, ref object Format, ref object Encoding, ref object Visible,
            ref object OpenAndRepair, ref object DocumentDirection, ref object NoEncodingDialog, ref object XMLTransform)
        {
            var name = (string)FileName;
            if (!File.Exists(name)) throw new FileNotFoundException(null, name);
            return new Document();
        }
    }

    public class Document { }
}
