// Stand-in for System.Deployment.Application.ApplicationDeployment (ClickOnce). Mono's System.Deployment.dll holds no
// types, so a form with a field of this type could not even load. Here the application is never network-deployed.
using System.Reflection;

namespace System.Deployment.Application
{
    public class ApplicationDeployment
    {
        private ApplicationDeployment()
        {
        }

        public static bool IsNetworkDeployed
        {
            get { return false; }
        }

        public static ApplicationDeployment CurrentDeployment
        {
            get { throw new InvalidDeploymentException("Application identity is not set."); }
        }

        public Version CurrentVersion
        {
            get { return (Assembly.GetEntryAssembly() ?? Assembly.GetCallingAssembly()).GetName().Version; }
        }
    }

    public class InvalidDeploymentException : SystemException
    {
        public InvalidDeploymentException(string message) : base(message)
        {
        }
    }
}
