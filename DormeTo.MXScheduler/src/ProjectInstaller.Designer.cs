using System.ComponentModel;
using System.Configuration.Install;
using System.ServiceProcess;
namespace DormeTo.MXScheduler
{
	partial class ProjectInstaller
	{
		private IContainer components;
		private ServiceProcessInstaller serviceProcessInstaller_MX;
		private ServiceInstaller serviceInstaller_MX;

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.serviceProcessInstaller_MX = new ServiceProcessInstaller();
			this.serviceInstaller_MX = new ServiceInstaller();
			this.serviceProcessInstaller_MX.Account = ServiceAccount.LocalSystem;
			this.serviceProcessInstaller_MX.Password = null;
			this.serviceProcessInstaller_MX.Username = null;
			this.serviceInstaller_MX.Description = "Executes scheduled tasks for MXBusiness";
			this.serviceInstaller_MX.DisplayName = "DormeTo MXBusiness Scheduler Service";
			this.serviceInstaller_MX.ServiceName = "MXSchedulerService";
			this.serviceInstaller_MX.StartType = ServiceStartMode.Automatic;
			this.Installers.AddRange(new Installer[] {
				this.serviceProcessInstaller_MX,
				this.serviceInstaller_MX});
			this.AfterInstall += new InstallEventHandler(this.ProjectInstaller_AfterInstall);
		}
	}
}
