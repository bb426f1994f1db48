/*
 * Makes deep copies by writing an object to an in-memory stream with the binary formatter and
 * reading it back, so every object it reaches must be serializable; null comes back as null.
 */
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>Deep copies of [Serializable] objects through binary serialization.</summary>
    internal static class CloneHelper
    {
        public static object DeepCloneObject(object obj)
        {
            if (obj == null)
                return null;
            using (MemoryStream stream = new MemoryStream())
            {
                BinaryFormatter formatter = new BinaryFormatter();
                formatter.Serialize(stream, obj);
                // Serialize leaves the position at the end, so the stream is rewound before
                // reading.
                stream.Position = 0;
                return formatter.Deserialize(stream);
            }
        }

        public static object Clone(object obj)
        {
            return DeepCloneObject(obj);
        }
    }
}
