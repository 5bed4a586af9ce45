using System.IO;
using FaxSubmissionService;

namespace FaxWSSample
{
    /// <summary>
    /// The fax service's FileType of a document, from its file name's extension (003's rule).
    /// </summary>
    public static class Extensions
    {
        public static FileType ToFileType(this string fileName)
        {
            return FileTypeManager.ExtensionToFileType(Path.GetExtension(fileName).TrimStart('.'));
        }
    }
}
