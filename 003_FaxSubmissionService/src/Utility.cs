using System;
using System.IO;
using System.Reflection;

namespace FaxSubmissionService
{
  /// <summary>
  /// Contains utility methods used throughout the FaxSubmissionService service
  /// </summary>
  public static class Utility
  {
    private static readonly log4net.ILog log = log4net.LogManager.GetLogger("Utility");

    /// <summary>
    /// Utility to read the contents of a file
    /// </summary>
    /// <param name="path">Path to the file to read</param>
    /// <returns>Byte containing the contents of the file</returns>
    internal static byte[] GetBytesFromFile(string path)
    {
      try
      {
        log.DebugFormat("Entering {0}", MethodBase.GetCurrentMethod().Name);
        log.DebugFormat("Filename to get bytes from {0}", path);
        byte[] fileBytes = null;

        fileBytes = File.ReadAllBytes(path);

        // Guards the case where the file exists but holds no bytes, so callers never get an empty
        // array to send as a fax.
        if (fileBytes == null || fileBytes.Length < 1)
        {
          fileBytes = null;
          // An empty file raises ArgumentException instead of returning null; a missing or
          // unreadable file still surfaces as the exception from File.ReadAllBytes.
          throw new System.ArgumentException("File did not contain any data");
        }

        log.DebugFormat("File bytes read {0}", fileBytes.Length);

        return fileBytes;
      }
      finally
      {
        // Runs on both the return and the throw paths, so every entry log line is paired with an
        // exit line.
        log.DebugFormat("Exiting {0}", MethodBase.GetCurrentMethod().Name);
      }
    }

    /// <summary>
    /// Converts DBNull to the given default string
    /// </summary>
    /// <param name="value">Value to convert</param>
    /// <param name="defaultIfNull">Default replacement value</param>
    /// <returns></returns>
    internal static string DBNullToString(object value, string defaultIfNull)
    {
      // Only DBNull is replaced; a plain null value would throw on ToString.
      return value == DBNull.Value ? defaultIfNull : value.ToString();
    }

    /// <summary>
    /// Converts null or empty strings to DBNull value
    /// </summary>
    /// <param name="value">Value to convert to DBNull</param>
    /// <returns></returns>
    internal static object EmptyOrNullToDBNull(string value)
    {
      if (value == null) return DBNull.Value;
      // Whitespace-only text is stored as DBNull too, so "  " and "" both become database nulls.
      if (value.Trim() == "") return DBNull.Value;
      return value;
    }
  }
}
