// Stand-in for the fax web service FaxWS: the phone line, a device that cannot be had here, is
// simulated. Jobs are kept in memory for the life of the process and go out one after another:
// a job starts at its scheduled time (or when queued) once the line is free, and sends one page
// every SecondsPerPage seconds (web.config). The state is worked out from the clock on each call.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.Linq;
using FaxSubmissionService;
using VelraRoWS.FaxService;

namespace FaxWSStub
{
    public static class FaxLine
    {
        private class Job
        {
            public string Id;
            public string UserId;
            public string FaxNumber;
            public int Pages;
            public DateTime Start;
            public DateTime? Expiry;
            public DateTime? Began;
            public DateTime? Ended;
            public int StatusId = 3;
            public WSError Error;
        }

        private static readonly object sync = new object();
        private static readonly List<Job> jobs = new List<Job>();
        private static Job active;
        private static DateTime freeAt = DateTime.MinValue;
        private static long lastId = 1000;

        private static int SecondsPerPage
        {
            get { return Convert.ToInt32(ConfigurationManager.AppSettings["SecondsPerPage"] ?? "2"); }
        }

        public static WSError Error(int code, string text)
        {
            return new WSError { ErrorCode = code, ErrorString = text };
        }

        /// <summary>
        /// Checks a submission and queues one job per recipient; null on success, else the error.
        /// TTFP is the seconds until the line has sent the work queued ahead of this submission.
        /// </summary>
        public static WSError Queue(string userId, FaxJobRecipient[] recipients, FaxJobFile[] files, FaxJob details, out FaxJobId[] ids, out long ttfp)
        {
            ids = null;
            ttfp = 0;
            if (recipients == null || recipients.Length == 0)
                return Error(201, "No recipient");
            foreach (FaxJobRecipient recipient in recipients)
            {
                if (recipient == null || recipient.RecipFaxNumber == null || !recipient.RecipFaxNumber.Any(char.IsDigit))
                    return Error(202, "Recipient fax number has no digits: " + (recipient == null ? "" : recipient.RecipFaxNumber));
            }
            if (files == null || files.Length == 0)
                return Error(203, "No document");

            int pages = 0;
            for (int i = 0; i < files.Length; i++)
            {
                if (files[i] == null || files[i].FileData == null || files[i].FileData.Length == 0)
                    return Error(204, "Document " + (i + 1) + " has no data");
                FileType fileType = (FileType)files[i].FileTypeId;
                if (fileType == FileType.Unknown || !Enum.IsDefined(typeof(FileType), fileType))
                    return Error(205, "Document " + (i + 1) + " has an unknown FileTypeId " + files[i].FileTypeId);
                bool tiff = fileType == FileType.TiffG3 || fileType == FileType.TiffG4 || fileType == FileType.TiffMerge || fileType == FileType.TiffColor;
                pages += tiff ? TiffPageCount(files[i].FileData) : 1;
            }
            // A chosen cover page goes out as one more page.
            if (details != null && !string.IsNullOrEmpty(details.CoverName))
                pages++;

            DateTime now = DateTime.Now;
            DateTime start = now;
            DateTime expiry = DateTime.MaxValue;
            if (details != null && details.JobScheduleStartType == 2 && !TryParseDate(details.JobScheduleStartDate, out start))
                return Error(206, "JobScheduleStartDate does not parse: " + details.JobScheduleStartDate);
            bool expires = details != null && TryParseDate(details.JobExpiryDate, out expiry);

            lock (sync)
            {
                Advance(now);
                DateTime free = active != null ? active.Ended.Value : now;
                foreach (Job job in jobs.Where(j => j.StatusId == 3 && j.Began == null).OrderBy(j => j.Start))
                {
                    if (job.Start <= free)
                        free = free.AddSeconds(job.Pages * SecondsPerPage);
                }
                ttfp = (long)Math.Ceiling((free - now).TotalSeconds);

                ids = new FaxJobId[recipients.Length];
                for (int i = 0; i < recipients.Length; i++)
                {
                    Job job = new Job
                    {
                        Id = "br" + (++lastId),
                        UserId = userId,
                        FaxNumber = recipients[i].RecipFaxNumber,
                        Pages = pages,
                        Start = start > now ? start : now,
                        Expiry = expires ? expiry : (DateTime?)null
                    };
                    jobs.Add(job);
                    ids[i] = new FaxJobId { JobId = job.Id };
                }
            }
            return null;
        }

        /// <summary>
        /// One status per requested id, in order; an id the account does not own gets status 0.
        /// </summary>
        public static RealTimeFaxStatusEx[] Status(string userId, FaxJobId[] faxJobIds)
        {
            lock (sync)
            {
                DateTime now = DateTime.Now;
                Advance(now);
                return (faxJobIds ?? new FaxJobId[0]).Select(id => StatusOf(Find(userId, id == null ? null : id.JobId), id == null ? null : id.JobId, now)).ToArray();
            }
        }

        /// <summary>
        /// Cancels a job of the account that has not finished; null on success, else the error.
        /// </summary>
        public static WSError Cancel(string userId, string jobId)
        {
            lock (sync)
            {
                DateTime now = DateTime.Now;
                Advance(now);
                Job job = Find(userId, jobId);
                if (job == null)
                    return Error(301, "No job " + jobId + " in this account");
                if (job.StatusId != 3)
                    return Error(302, "Job " + jobId + " has already finished");
                if (job == active)
                {
                    active = null;
                    freeAt = now;
                }
                Fail(job, now, Error(303, "cancelled"));
                return null;
            }
        }

        private static Job Find(string userId, string jobId)
        {
            return jobs.FirstOrDefault(j => j.Id == jobId && j.UserId == userId);
        }

        /// <summary>
        /// Brings the line up to the given time: finishes the job on the line when its last page
        /// is sent, then starts the next due job, and fails jobs whose expiry passed first.
        /// </summary>
        private static void Advance(DateTime now)
        {
            while (true)
            {
                if (active != null)
                {
                    if (active.Ended.Value > now)
                        break;
                    active.StatusId = 1;
                    freeAt = active.Ended.Value;
                    active = null;
                }
                Job next = jobs.Where(j => j.StatusId == 3 && j.Began == null)
                    .OrderBy(j => j.Start > freeAt ? j.Start : freeAt).FirstOrDefault();
                if (next == null)
                    break;
                DateTime begin = next.Start > freeAt ? next.Start : freeAt;
                if (begin > now)
                    break;
                if (next.Expiry <= begin)
                {
                    Expire(next);
                    continue;
                }
                next.Began = begin;
                next.Ended = begin.AddSeconds(next.Pages * SecondsPerPage);
                active = next;
            }
            foreach (Job job in jobs.Where(j => j.StatusId == 3 && j.Began == null && j.Expiry <= now))
                Expire(job);
        }

        private static void Expire(Job job)
        {
            Fail(job, job.Expiry.Value, Error(304, "Job expired before it could be sent"));
        }

        private static void Fail(Job job, DateTime at, WSError error)
        {
            job.StatusId = 2;
            job.Ended = at;
            job.Error = error;
        }

        private static RealTimeFaxStatusEx StatusOf(Job job, string jobId, DateTime now)
        {
            RealTimeFaxStatusEx status = new RealTimeFaxStatusEx { FaxJobId = jobId };
            if (job == null)
            {
                status.StatusDescription = "No job " + jobId + " in this account";
                return status;
            }
            status.FaxJobStatusId = job.StatusId;
            status.RecipientState = job.StatusId;
            status.RecipientTotalPageCount = job.Pages;
            if (job.StatusId == 3)
            {
                status.StatusDescription = job.Began == null ? "Waiting for the line" : "In Progress";
                status.RecipientCurrentPageCount = job.Began == null ? 0
                    : Math.Min(job.Pages, (int)((now - job.Began.Value).TotalSeconds / SecondsPerPage) + 1);
            }
            else if (job.StatusId == 1)
            {
                status.StatusDescription = "Success";
                status.RecipientCurrentPageCount = job.Pages;
                status.FaxDeliveryDateTime = job.Ended.Value.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
                status.FaxDeliveryDuration = job.Pages * SecondsPerPage;
                status.RemoteFaxCSID = new string(job.FaxNumber.Where(char.IsDigit).ToArray());
            }
            else
            {
                status.StatusDescription = "Failed";
                status.Error = job.Error;
            }
            return status;
        }

        private static bool TryParseDate(string text, out DateTime value)
        {
            DateTimeOffset parsed;
            bool ok = DateTimeOffset.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.AssumeLocal, out parsed);
            value = ok ? parsed.LocalDateTime : DateTime.MinValue;
            return ok;
        }

        /// <summary>
        /// The number of image directories (pages) of a TIFF file; 1 when the data is no TIFF.
        /// </summary>
        private static int TiffPageCount(byte[] data)
        {
            if (data.Length < 8 || !((data[0] == 'I' && data[1] == 'I') || (data[0] == 'M' && data[1] == 'M')))
                return 1;
            bool littleEndian = data[0] == 'I';
            Func<long, int, long> read = (position, size) =>
            {
                long value = 0;
                for (int i = 0; i < size; i++)
                    value |= (long)data[position + (littleEndian ? i : size - 1 - i)] << (8 * i);
                return value;
            };
            if (read(2, 2) != 42)
                return 1;
            int count = 0;
            HashSet<long> seen = new HashSet<long>();
            long offset = read(4, 4);
            while (offset >= 8 && offset + 2 <= data.Length && seen.Add(offset))
            {
                count++;
                long next = offset + 2 + read(offset, 2) * 12;
                if (next + 4 > data.Length)
                    break;
                offset = read(next, 4);
            }
            return Math.Max(1, count);
        }
    }
}
