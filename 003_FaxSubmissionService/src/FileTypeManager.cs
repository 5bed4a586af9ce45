/*
 * Maps file-name extensions to FileType values and FileType values to their Int16 codes, logging
 * the entry, result and exit of each call.
 */
using System;
using log4net;

namespace FaxSubmissionService
{
    public static class FileTypeManager
    {
        private static readonly ILog log = LogManager.GetLogger("FileTypeManager");

        /// <summary>
        /// Returns the enum's underlying value through IConvertible; Convert.ToInt16 throws
        /// OverflowException if that value lies outside Int16.
        /// </summary>
        internal static Int16 FileTypeToInt(FileType fileType)
        {
            try
            {
                log.DebugFormat("Entering {0}", "FileTypeToInt");
                log.DebugFormat("Converted from FileType.{0} to integer {1}", fileType.ToString(), Convert.ToInt16(fileType));
                return Convert.ToInt16(fileType);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "FileTypeToInt");
            }
        }

        /// <summary>
        /// Expects the extension without a leading dot and matches it regardless of case. For
        /// example, "jpeg" becomes "JPEG" and returns FileType.Jpg, while ".jpg" falls to the
        /// default and throws ArgumentException. A null extension throws at ToUpperInvariant before
        /// any case is tried.
        /// </summary>
        internal static FileType ExtensionToFileType(string extension)
        {
            try
            {
                log.DebugFormat("Entering {0}", "ExtensionToFileType");
                switch (extension.ToUpperInvariant())
            {
                // TIF and TIFF both map to TiffG3; JPG/JPEG, HTM/HTML and MHT/MHTML are paired the
                // same way.
                case "TIF":
                case "TIFF":
                    log.DebugFormat("Converted from {0} extension to FileType.TiffG3", extension);
                    return FileType.TiffG3;
                case "DOC":
                        log.DebugFormat("Converted from {0} extension to FileType.Doc", extension);
                    return FileType.Doc;
                case "PDF":
                        log.DebugFormat("Converted from {0} extension to FileType.Pdf", extension);
                    return FileType.Pdf;
                case "RTF":
                        log.DebugFormat("Converted from {0} extension to FileType.Rtf", extension);
                    return FileType.Rtf;
                case "XLS":
                        log.DebugFormat("Converted from {0} extension to FileType.Xls", extension);
                    return FileType.Xls;
                case "PPT":
                        log.DebugFormat("Converted from {0} extension to FileType.Ppt", extension);
                    return FileType.Ppt;
                case "VSD":
                        log.DebugFormat("Converted from {0} extension to FileType.Vsd", extension);
                    return FileType.Vsd;
                case "GIF":
                        log.DebugFormat("Converted from {0} extension to FileType.Gif", extension);
                    return FileType.Gif;
                case "JPG":
                case "JPEG":
                        log.DebugFormat("Converted from {0} extension to FileType.Jpg", extension);
                    return FileType.Jpg;
                case "HTM":
                case "HTML":
                        log.DebugFormat("Converted from {0} extension to FileType.Html", extension);
                    return FileType.Html;
                case "MHT":
                case "MHTML":
                        log.DebugFormat("Converted from {0} extension to FileType.Mhtml", extension);
                    return FileType.Mhtml;
                // An unlisted extension such as PNG throws instead of falling back to a default
                // type, so an unsupported file reaches the caller as an ArgumentException.
                default: throw new ArgumentException("Unable to convert file type with extension " + extension);
            }
            }
            finally
            {
                // Runs on every path, including the throw, so each Entering line gets a matching
                // Exiting line.
                log.DebugFormat("Exiting {0}", "ExtensionToFileType");
            }
        }
    }
}
