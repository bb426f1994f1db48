// Strongly typed access to Properties/Resources.resx (the texts are keys of the LAC language file).
namespace LAC.Properties
{
    internal static class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;

        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (resourceMan == null)
                    resourceMan = new global::System.Resources.ResourceManager("LAC.Properties.Resources", typeof(Resources).Assembly);
                return resourceMan;
            }
        }

        internal static global::System.Drawing.Bitmap Wait => (global::System.Drawing.Bitmap)ResourceManager.GetObject("Wait");
        internal static string ActivationCode => ResourceManager.GetString("ActivationCode");
        internal static string ActivationSuccessful => ResourceManager.GetString("ActivationSuccessful");
        internal static string ApplicationTitle => ResourceManager.GetString("ApplicationTitle");
        internal static string CheckServer => ResourceManager.GetString("CheckServer");
        internal static string CheckingLicenseDetails => ResourceManager.GetString("CheckingLicenseDetails");
        internal static string ClickFinishToExit => ResourceManager.GetString("ClickFinishToExit");
        internal static string ClickNextToContinue => ResourceManager.GetString("ClickNextToContinue");
        internal static string ContiniueTrialPeriod => ResourceManager.GetString("ContiniueTrialPeriod");
        internal static string CurrentLicenseServerIs => ResourceManager.GetString("CurrentLicenseServerIs");
        internal static string Days => ResourceManager.GetString("Days");
        internal static string DaysRemaining => ResourceManager.GetString("DaysRemaining");
        internal static string DiagsLogNotFound => ResourceManager.GetString("DiagsLogNotFound");
        internal static string DiagsNotFound => ResourceManager.GetString("DiagsNotFound");
        internal static string Expired => ResourceManager.GetString("Expired");
        internal static string FailedToDeleteLicense => ResourceManager.GetString("FailedToDeleteLicense");
        internal static string FailedToWriteLicense => ResourceManager.GetString("FailedToWriteLicense");
        internal static string Full => ResourceManager.GetString("Full");
        internal static string Invalid => ResourceManager.GetString("Invalid");
        internal static string InvalidActivationCode => ResourceManager.GetString("InvalidActivationCode");
        internal static string LicenseActivated => ResourceManager.GetString("LicenseActivated");
        internal static string LicenseActive => ResourceManager.GetString("LicenseActive");
        internal static string LicenseActiveDescription => ResourceManager.GetString("LicenseActiveDescription");
        internal static string ManualActivation => ResourceManager.GetString("ManualActivation");
        internal static string NoRestrictions => ResourceManager.GetString("NoRestrictions");
        internal static string NoServerFound => ResourceManager.GetString("NoServerFound");
        internal static string None => ResourceManager.GetString("None");
        internal static string NotFound => ResourceManager.GetString("NotFound");
        internal static string ObtainingServers => ResourceManager.GetString("ObtainingServers");
        internal static string OnlineActivation => ResourceManager.GetString("OnlineActivation");
        internal static string PageActMethodHeading => ResourceManager.GetString("PageActMethodHeading");
        internal static string PageActMethodSubHeading => ResourceManager.GetString("PageActMethodSubHeading");
        internal static string PageManualActHeading => ResourceManager.GetString("PageManualActHeading");
        internal static string PageManualActLine1 => ResourceManager.GetString("PageManualActLine1");
        internal static string PageManualActLine2 => ResourceManager.GetString("PageManualActLine2");
        internal static string PageManualActLine3 => ResourceManager.GetString("PageManualActLine3");
        internal static string PageManualActLine4 => ResourceManager.GetString("PageManualActLine4");
        internal static string PageManualActSubHeading => ResourceManager.GetString("PageManualActSubHeading");
        internal static string PageServerListHeading => ResourceManager.GetString("PageServerListHeading");
        internal static string PageServerListSubHeading => ResourceManager.GetString("PageServerListSubHeading");
        internal static string PageStatusLine1 => ResourceManager.GetString("PageStatusLine1");
        internal static string PageStatusLine2 => ResourceManager.GetString("PageStatusLine2");
        internal static string PageStatusLine3 => ResourceManager.GetString("PageStatusLine3");
        internal static string PageStatusTitle => ResourceManager.GetString("PageStatusTitle");
        internal static string Rescan => ResourceManager.GetString("Rescan");
        internal static string SecurityBreachDescription => ResourceManager.GetString("SecurityBreachDescription");
        internal static string SecurityBreachDetected => ResourceManager.GetString("SecurityBreachDetected");
        internal static string Success => ResourceManager.GetString("Success");
        internal static string Trial => ResourceManager.GetString("Trial");
        internal static string TrialLicenseActive => ResourceManager.GetString("TrialLicenseActive");
        internal static string TrialModeDescription => ResourceManager.GetString("TrialModeDescription");
        internal static string YouHave => ResourceManager.GetString("YouHave");
    }
}
