using Caffeine.Jni;


namespace java.nio.charset
{
    // A JNI implementation of java.nio.charset.CharsetEncoder
    public sealed class CharsetEncoderJNIImpl : CharsetEncoder
    {
        // Permit a java.nio.charset.CharsetEncoderJNIImpl instance to be cast to a J interface type.
        public CharsetEncoderJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// The class and methods are the same as the abstract base. This sealed subclass exists
        /// only so the abstract type can be instantiated.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/nio/charset/CharsetEncoder");

    }
}
