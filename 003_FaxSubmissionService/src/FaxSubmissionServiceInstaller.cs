/*
 * Registers the service with Windows at install time. It adds a process installer that runs under
 * LocalSystem and a service installer whose ServiceName must equal the name the service sets in
 * InitializeComponent.
 */
namespace FaxSubmissionService
{
    using System.ServiceProcess;
    using System.ComponentModel;
    using System.Configuration.Install;

    [RunInstaller(true)]
    public class FaxSubmissionServiceInstaller : Installer
    {
        private ServiceProcessInstaller serviceProcessInstaller1;
        private ServiceInstaller serviceInstaller1;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        #region Component Designer generated code
        private void InitializeComponent()
        {
            this.serviceProcessInstaller1 = new ServiceProcessInstaller();
            this.serviceInstaller1 = new ServiceInstaller();
            this.serviceProcessInstaller1.Account = ServiceAccount.LocalSystem;
            this.serviceProcessInstaller1.Password = null;
            this.serviceProcessInstaller1.Username = null;
            this.serviceInstaller1.Description = "Fax Submission service to submit faxes to Dornerel Technologies";
            this.serviceInstaller1.DisplayName = "Fax Submission Service";
            this.serviceInstaller1.ServiceName = "FaxSubmissionService";
            this.Installers.AddRange(new Installer[]{this.serviceProcessInstaller1, this.serviceInstaller1});
        }

        #endregion

        public FaxSubmissionServiceInstaller()
        {
            InitializeComponent();
        }
    }
}
