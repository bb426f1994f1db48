using Localisation;

namespace Driver_Adapter
{
    /// <summary>
    /// Defines display text for each driver status code
    /// </summary>
    public class StatusAndClassificationText
    {
        public static string m_StatusOK;
        public static string m_StatusSystemError;
        public static string m_StatusDispatchManagerError;
        public static string m_StatusDriverWarning;
        public static string m_StatusDriverRecoveralbeError;
        public static string m_StatusDriverNonRecoveralError;
        public static string m_StatusScaleDataError;
        public static string m_StatusUnknown;

        public Driver.CommunicationsStatusEnum Status;
        public string StatusText;
        public bool Recoverable;

        /// <summary>
        /// Intialise strings - these strings are only translated once a module is loaded (i.e. the required properties are set within the Localisation DLL)
        /// </summary>
        internal static void Init()
        {
            m_StatusOK = Translate.GetScreenText("Ok");
            m_StatusSystemError = Translate.GetScreenText("System Error");
            m_StatusDispatchManagerError = Translate.GetScreenText("Dispatch Manager Processing Error");
            m_StatusDriverWarning = Translate.GetScreenText("Driver Generated Warning");
            m_StatusDriverRecoveralbeError = Translate.GetScreenText("Driver Generated Recoverable Error");
            m_StatusDriverNonRecoveralError = Translate.GetScreenText("Driver Generated Non-Recoverable Error");
            m_StatusScaleDataError = Translate.GetScreenText("Scale Data Error");
            m_StatusUnknown = Translate.GetScreenText("Unknown Status!");
        }


        public StatusAndClassificationText(int DriverStatusCode)
        {
            switch (DriverStatusCode)
            {
                case 0:
                    this.Status = Driver.CommunicationsStatusEnum.Ok;
                    this.StatusText = m_StatusOK;
                    break;
                case 1:
                    /* MAX Communications processing error */
                    this.Status = Driver.CommunicationsStatusEnum.Errors;
                    this.StatusText = m_StatusSystemError;
                    break;
                case 2:
                    /* Dispatch Manager internal processing error */
                    this.Status = Driver.CommunicationsStatusEnum.Errors;
                    this.StatusText = m_StatusDispatchManagerError;
                    break;
                case 10:
                    /* Driver Warning - Driver terminated normally but the supplied data has been discarded */
                    /* This will happen if, for example, no information will be sent to the scale because it is up-to-date */
                    this.Status = Driver.CommunicationsStatusEnum.Warnings;
                    this.StatusText = m_StatusDriverWarning;
                    break;
                case 11:
                    /* Driver Recoverable */
                    this.Status = Driver.CommunicationsStatusEnum.Errors;
                    this.StatusText = m_StatusDriverRecoveralbeError;
                    this.Recoverable = true;
                    break;
                case 12:
                    /* Driver Non-Recoverable */
                    this.Status = Driver.CommunicationsStatusEnum.Errors;
                    this.StatusText = m_StatusDriverNonRecoveralError;
                    break;
                case 13:
                    /* Scale Data Error */
                    /* This will happen if the store phase exported to the scale is higher than the phase as determined in the phase management section of the driver */
                    this.Status = Driver.CommunicationsStatusEnum.Errors;
                    this.StatusText = m_StatusScaleDataError;
                    break;
                default:
                    this.Status = Driver.CommunicationsStatusEnum.Errors;
                    this.StatusText = m_StatusUnknown;
                    break;
            }
        }

    }
}
