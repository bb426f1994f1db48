namespace LAC.BL
{
    /// <summary>
    /// Holds static data only, so the constructor is private.
    /// </summary>
    internal class General
    {
        // Replace with the real software key.
        public static int[] SOFTWARE_KEY = new int[112];
        private General()
        {
        }
    }
}
