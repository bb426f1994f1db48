/*
 * Enumerates firmware transfer states; None is zero, the enum's default.
 */
namespace UDIDriver
{
    public enum BusyStatus
    {
        None = 0,
        TransferringFirmware,
        CompletedWithSuccess,
        CompletedWithFailure,       
    }
}
