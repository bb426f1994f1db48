/*
 * Sealed concrete subclass, so that an existing Java URLStreamHandler reference can be held as an
 * instance even though the base wrapper is abstract.
 */
using Caffeine.Jni;

namespace java.net
{
   public sealed class URLStreamHandlerJNIImpl : URLStreamHandler
   {
      private static readonly JClass clazz;
      
      static URLStreamHandlerJNIImpl()
      {
         clazz = JClass.ForName("java/net/URLStreamHandler");
      }
      
      public URLStreamHandlerJNIImpl(JObject other)
         : base(other)
      {
      }
   }
}
