using System;
using System.IO;
using FaxSubmissionService;

namespace FaxWSSample
{
    /// <summary>
    /// The fax service's FileType of a document, from its file name's extension (003's rule);
    /// FileType.Unknown for an extension that rule does not list, which the service refuses.
    /// </summary>
    public static class Extensions
    {
        public static FileType ToFileType(this string fileName)
        {
            try
            {
                return FileTypeManager.ExtensionToFileType(Path.GetExtension(fileName).TrimStart('.'));
            }
            catch (ArgumentException)
            {
                return FileType.Unknown;
            }
        }
    }
}
