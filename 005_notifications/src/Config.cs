/*
 * Resolves the folder that notification files are written to. It reads the FileStorageLocation app
 * setting on first access and caches the result for the life of the process, so later changes to
 * the setting are not picked up.
 */
using log4net;
using System.Configuration;

namespace notifications
{
    public static class Config
    {
        private static ILog log = LogManager.GetLogger(typeof(Config));

        private static string fileStorageLocation;
        public static string FileStorageLocation
        {
            get
            {
                if (fileStorageLocation == null)
                {
                    string location;
                    // A missing setting is logged as an error but does not fail the request; the
                    // fixed folder below is used instead.
                    if (ConfigurationManager.AppSettings["FileStorageLocation"] == null)
                    {
                        log.ErrorFormat("FileStorageLocation not defined in web.config");
                        location = "c:\\faxstorage\\";
                    }
                    else
                    {
                        location = ConfigurationManager.AppSettings["FileStorageLocation"];
                    }

                    // File names are appended to this folder directly, so it must end in a
                    // backslash: D:\fax becomes D:\fax\.
                    if (!location.EndsWith("\\"))
                    {
                        location += "\\";
                    }

                    // Set only once complete, so a request on another thread never reads the
                    // folder without its backslash.
                    fileStorageLocation = location;
                    log.InfoFormat("FileStorageLocation set to {0}", fileStorageLocation);
                }

                return fileStorageLocation;
            }
        }
    }
}
