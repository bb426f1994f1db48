using System.Net;

namespace Asset_Scanner
{
    /// <summary>
    /// Represent generic communications logic for scanning for the arrival of a scale.
    /// </summary>
    public interface IScaleScanner
    {
        /// <summary>
        /// Send a scan message.
        /// </summary>
        /// <param name="IP"></param>
        void SendScan( IPAddress IP );

        /// <summary>
        /// Start to listen if necessary.
        /// </summary>
        void StartListen();

        /// <summary>
        /// Stop listnening if necessary.
        /// </summary>
        void StopListen();
    }
}
