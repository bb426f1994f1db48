/*
 * Declares three enumerations: the requested action, the scale model, and the result codes for a
 * firmware send request.
 */
namespace UDIDriver
{
    public enum Operation
    {
        SendFirmware = 0,
        RecallApplication,
        RecallBoot
    }
    public enum ScaleType
    {
        IM,
        M        
    }

    public enum SendFirmwareResponse
    {
        /// <summary>
        /// Being zero, this is the value an unassigned response field holds.
        /// </summary>
        WaitForPreviousActionToComplete = 0,
        ScaleAddressRequired,
        FirmwareFileNameRequired,
        FirmwareFileNotFound,
        FileAlreadyExists,
        Success,
        ScaleTypeRequired,
        InvalidDriver
    }

}
