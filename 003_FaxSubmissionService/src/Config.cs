/*
 * Reads the service's settings from the application configuration on first use and caches each in
 * a static field, so later reads return the stored value without touching the configuration again.
 * The application directory feeds the path of the log configuration file, and the check interval,
 * held in milliseconds, feeds the calculation of how long to wait before the next pass. The
 * connection string and the web service credentials are required and throw when absent, while the
 * check interval falls back to a default.
 */
using System;
using System.Configuration;
using System.IO;
using System.Reflection;
using log4net;
using log4net.Config;

namespace FaxSubmissionService
{
    public static class Config
    {
        #region Private Members
        /// <summary>
        /// File name only; InitializeLogging joins it to ApplicationDirectory, which already ends
        /// in a backslash.
        /// </summary>
        private static string logConfigurationXMLFile = "Logging.xml";
        #endregion

        #region Private Properties

        private static readonly ILog log = LogManager.GetLogger("Config");

        private static string applicationDirectory;
        private static string connectionString;
        private static string faxWSUsername;
        private static string faxWSPassword;
        /// <summary>
        /// Nullable so that 'not yet read' differs from any real value; once set it holds
        /// milliseconds, not seconds.
        /// </summary>
        private static int? checkInterval;
        #endregion

        #region Private Methods
        #endregion

        #region Public Properties
        public static string ApplicationDirectory
        {
            get
            {
                if (applicationDirectory == null)
                {
                    applicationDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location) + @"\";
                    log.DebugFormat("Setting Application Directory {0}", applicationDirectory);
                }

                return applicationDirectory;
            }
        }

        public static int CheckInterval
        {
            get
            {
                if (!checkInterval.HasValue)
                {
                    if (ConfigurationManager.AppSettings["CheckInterval"] != null)
                    {
                        // The setting is in seconds and is parsed as a 16-bit integer before
                        // scaling, so "30" gives 30000 ms, while values above 32767 or non-numeric
                        // text throw instead of being cached.
                        checkInterval = (Convert.ToInt16(ConfigurationManager.AppSettings["CheckInterval"]) * 1000);
                    }
                    else
                    {
                        checkInterval = 60000; //default one minute
                    }

                    log.DebugFormat("Setting Check Interval to {0} seconds", checkInterval.Value / 1000);
                }

                return checkInterval.Value;
            }
        }


        #endregion

        #region Public Methods
        public static void InitializeLogging()
        {
            // ConfigureAndWatch also reloads the logging setup when Logging.xml changes while the
            // service runs.
            XmlConfigurator.ConfigureAndWatch(new FileInfo(ApplicationDirectory + logConfigurationXMLFile));
        }

        /// <summary>
        /// Subtracts the time the last pass took from the configured interval, with a 5 second
        /// floor: with a 60000 ms interval, a 20000 ms pass gives 40000, while a pass of 55000 ms
        /// or more gives 5000.
        /// </summary>
        public static long CalculateNextCheckInterval(long elapsedMilliseconds)
        {
            long nextInterval = Config.CheckInterval - elapsedMilliseconds;

            if (nextInterval < 5000)
            {
                log.Debug("Next interval set at: 5 seconds.");
                return 5000;
            }
            else
            {
                log.Debug("Next interval set at: " + (nextInterval / 1000) + " seconds.");
                return nextInterval;
            }
        }

        public static string ConnectionString
        {
            get
            {
                if (connectionString == null)
                {
                    // A missing key throws on every read until it is added, because nothing is
                    // cached before the check; an empty value is not null and is cached as it is.
                    if (ConfigurationManager.AppSettings["ConnectionString"] == null)
                        throw new Exception("ConnectionString not defined in App.Config");

                    connectionString = ConfigurationManager.AppSettings["ConnectionString"];
                }

                return connectionString;
            }
        }

        public static string FaxWSUsername
        {
            get
            {
                if (faxWSUsername == null)
                {
                    if (ConfigurationManager.AppSettings["FaxWSUsername"] == null)
                        throw new Exception("FaxWSUsername not defined in App.Config");

                    faxWSUsername = ConfigurationManager.AppSettings["FaxWSUsername"];
                }

                return faxWSUsername;
            }
        }

        public static string FaxWSPassword
        {
            get
            {
                if (faxWSPassword == null)
                {
                    if (ConfigurationManager.AppSettings["FaxWSPassword"] == null)
                        throw new Exception("FaxWSPassword not defined in App.Config");

                    faxWSPassword = ConfigurationManager.AppSettings["FaxWSPassword"];
                }

                return faxWSPassword;
            }
        }

        #endregion


    }
}
