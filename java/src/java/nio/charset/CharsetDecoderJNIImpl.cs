/*
 * Concrete proxy that lets the abstract decoder wrap any Java decoder reference; all of its
 * methods come from the base class.
 */
using Caffeine.Jni;

namespace java.nio.charset
{
    public sealed class CharsetDecoderJNIImpl :
        CharsetDecoder
    {
        private static readonly JClass clazz;

        static CharsetDecoderJNIImpl()
        {
            clazz = JClass.ForName("java/nio/charset/CharsetDecoder");
        }

        public CharsetDecoderJNIImpl(JObject other)
            : base(other)
        {
        }


    }
}
