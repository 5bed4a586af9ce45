/*
 * Writes a notification to disk as a text status file and, when image bytes are present, a .tif
 * image file, both named after the fax job id inside the storage folder. Write first validates the
 * request and creates the folder if needed. It then writes the status file before the image, so a
 * failure while writing the image leaves the status file in place. Every error propagates to the
 * caller after the exit is logged.
 */
using System;
using System.IO;
using log4net;

namespace notifications
{
	public class RequestFileWriter
	{
        private static ILog log = LogManager.GetLogger(typeof(RequestFileWriter));

		private NotificationRequest request;
		private string fileStorageLocation;

        public RequestFileWriter(NotificationRequest request) : this(request, Config.FileStorageLocation)
		{
		}


        /// <summary>
        /// The location is joined to file names by plain concatenation, so it must end with a
        /// separator: "C:\out" with job 7 would produce "C:\out7.txt".
        /// </summary>
        public RequestFileWriter(NotificationRequest request, string fileStorageLocation)
		{
			this.fileStorageLocation = fileStorageLocation;
			this.request = request;
		}

		public void Write()
		{
            log.Debug("Entering Write");

            try
            {
                if (request == null)
                {
                    throw new InvalidOperationException("NotificationRequest object cannot be null");
                }

                if (request.FaxJobId == null)
                {
                    throw new InvalidOperationException("FaxJobId cannot be null");
                }

                // Job ids that contain characters invalid in file names, or whose derived names
                // carry a directory part, are rejected before any file is touched.
                if (!IsPlainFileName(request.StatusFileName) || !IsPlainFileName(request.DeliveredImageFileName))
                {
                    throw new InvalidOperationException("FaxJobId must be usable as a file name");
                }

                if (!Directory.Exists(fileStorageLocation))
                {
                    log.WarnFormat("FileStorageLocation does not exist, creating");
                    Directory.CreateDirectory(fileStorageLocation);
                }

                string path = string.Format("{0}{1}", fileStorageLocation, request.StatusFileName);
                string imagepath = string.Format("{0}{1}", fileStorageLocation, request.DeliveredImageFileName);

                log.InfoFormat("Writing results to file {0}", path);

                // FileMode.Create truncates an existing file, so a repeated notification for the
                // same job replaces the earlier one. FileShare.Read lets others read the file
                // while it is being written.
                using (FileStream file = File.Open(path, FileMode.Create, FileAccess.Write, FileShare.Read))
                {
                    using (StreamWriter writer = new StreamWriter(file))
                    {
                        writer.Write(request.ToString());
                    }
                }

                if (request.DeliveredImage != null)
                {
                    log.InfoFormat("Writing delivered image file {0}", imagepath);

                    using (FileStream file = File.Open(imagepath, FileMode.Create, FileAccess.Write, FileShare.Read))
                    {
                        file.Write(request.DeliveredImage, 0, request.DeliveredImage.Length);
                    }
                }
            }
            finally
            {
                log.Debug("Exiting Write");
            }
        }

        /// <summary>
        /// A name passes only if it has no invalid file-name characters, is not "." or "..", and
        /// comes back unchanged from Path.GetFileName, which means it has no directory part.
        /// </summary>
        private static bool IsPlainFileName(string fileName)
        {
            return fileName.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
                && fileName != "."
                && fileName != ".."
                && Path.GetFileName(fileName) == fileName;
        }
	}
}
