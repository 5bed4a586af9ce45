/*
 * Builds the single service instance and hands it to ServiceBase.Run, which blocks while the
 * Service Control Manager calls OnStart and OnStop.
 */
#region

using System.ServiceProcess;

#endregion

namespace FaxSubmissionService
{
    internal static class Program
    {
        private static void Main()
        {
            var ServicesToRun = new ServiceBase[]
                                    {
                                        new FaxSubmissionService()
                                    };
            ServiceBase.Run(ServicesToRun);
        }
    }
}
