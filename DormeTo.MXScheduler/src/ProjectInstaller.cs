/*
 * Installs the scheduler as an automatic LocalSystem Windows service, then starts it right after
 * installation.
 */
using System.ServiceProcess;
using System.Configuration.Install;
using System.ComponentModel;
namespace DormeTo.MXScheduler
{
	[RunInstaller(true)]
	public partial class ProjectInstaller : Installer
	{
		public ProjectInstaller() { InitializeComponent(); }
		private void ProjectInstaller_AfterInstall(object sender, InstallEventArgs e)
		{
			// Uses the installer's own service name, so it starts the service just registered.
			using (ServiceController controller = new ServiceController(serviceInstaller_MX.ServiceName))
				controller.Start();
		}
	}
}
