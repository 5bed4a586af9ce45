/*
 * Runs fax work as a Windows service on a timer: OnStart creates the timer, and each tick first
 * fetches final status for submitted faxes and then processes pending submissions, both through
 * FaxManager. A static flag set by compare-and-swap lets only one tick do the work at a time. The
 * timer is switched off while a run is working and switched back on afterwards with an interval
 * Config computes from how long the run took. OnStop and the end of a run take the same lock, so a
 * stop during a run keeps the timer off.
 */
using System;
using System.ServiceProcess;
using System.Threading;
using System.Timers;
using Timer = System.Timers.Timer;
using System.ComponentModel;
using System.Diagnostics;
using log4net;
using log4net.Config;

namespace FaxSubmissionService
{
    public class FaxSubmissionService : ServiceBase
    {
        private System.Timers.Timer timer;
        private IContainer components = null;

        private static readonly ILog log = LogManager.GetLogger("FaxSubmissionService");
        /// <summary>
        /// Holds 1 while a tick is doing work and 0 otherwise; System.Timers.Timer raises Elapsed
        /// on pool threads, so ticks can overlap.
        /// </summary>
        private static int syncPoint = 0;
        private bool stopped;
        private readonly object stopSync = new object();
        
        public FaxSubmissionService()
        {
            InitializeComponent();
            Config.InitializeLogging();
        }

        protected override void OnStart(string[] args)
        {
            log.Debug("Entering OnStart");
            stopped = false;
            // Config.CheckInterval gives the first interval in milliseconds; the end of each run
            // sets the later intervals.
            timer = new Timer(Config.CheckInterval);
            timer.Elapsed += timer_Elapsed;
            timer.Enabled = true;
        }

        protected override void OnStop()
        {
            log.Debug("Entering OnStop");
            // Uses the same lock as the re-enable step in timer_Elapsed, so a run cannot read
            // stopped as false and then turn the timer back on after this block has run.
            lock (stopSync)
            {
                stopped = true;
                timer.Enabled = false;
            }
        }
        
        private void timer_Elapsed(object sender, ElapsedEventArgs e)
        {
            try
            {
                log.Debug("Entering timer_Elapsed");
                // Atomically swaps 0 for 1; only the caller that saw 0 goes on, and any other tick
                // logs a warning and returns.
                if (Interlocked.CompareExchange(ref syncPoint, 1, 0) == 0)
                {
                    var watch = new Stopwatch();
                    try
                    {
                        watch.Start();

                        timer.Enabled = false;
                        // Caught on its own, so a failure in the status check still lets new
                        // submissions be processed.
                        try
                        {
                            FaxManager.GetFinalStatusForSubmittedFaxes();
                        }
                        catch(Exception ex)
                        {
                            log.Error("Error in getting final status for submitted faxes", ex);
                        }

                        FaxManager.ProcessFaxSubmissions();
                    }
                    catch (Exception ex)
                    {
                        log.Error("Error in processing fax submissions", ex);
                    }
                    finally
                    {
                        watch.Stop();
                        log.Debug("Time Taken: " + watch.Elapsed.TotalSeconds);

                        // The next interval is derived from how long this run took, and the timer
                        // is re-enabled in finally, even after an error, unless the service was
                        // stopped during the run.
                        timer.Interval = Config.CalculateNextCheckInterval(watch.ElapsedMilliseconds);
                        lock (stopSync)
                        {
                            timer.Enabled = !stopped;
                        }
                    }
                    syncPoint = 0;
                }
                else
                {
                    log.Warn("Reentrant thread detected. Skipping timer interval");
                }
            }
            finally
            {
                log.Debug("Exiting timer_Elapsed");
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            ServiceName = "FaxSubmissionService";
        }
    }
}
