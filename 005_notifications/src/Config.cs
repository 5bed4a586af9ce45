using log4net;
using System.Configuration;

namespace notifications
{
    public static class Config
    {
        private static ILog log = LogManager.GetLogger(typeof(Config));

        private static string fileStorageLocation;
        /// <summary>
        /// Storage folder for status and image files, always ending in a backslash.
        /// </summary>
        public static string FileStorageLocation
        {
            get
            {
                // Resolved on first read and cached in the static field, so later reads return the
                // same value.
                if (fileStorageLocation == null)
                {
                    if (ConfigurationManager.AppSettings["FileStorageLocation"] == null)
                    {
                        log.ErrorFormat("FileStorageLocation not defined in web.config");
                        fileStorageLocation = "c:\\faxstorage\\";
                    }
                    else
                    {
                        fileStorageLocation = ConfigurationManager.AppSettings["FileStorageLocation"];
                    }

                    // The writer joins this folder and the file name with no separator. For
                    // example, "c:\data" becomes "c:\data\" and the file "42.txt" then lands at
                    // "c:\data\42.txt".
                    if (!fileStorageLocation.EndsWith("\\"))
                    {
                        fileStorageLocation += "\\";
                    }

                    log.InfoFormat("FileStorageLocation set to {0}", fileStorageLocation);
                }

                return fileStorageLocation;
            }
        }
    }
}
