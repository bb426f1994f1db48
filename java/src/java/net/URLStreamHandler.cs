/*
 * Abstract .NET wrapper for the Java java.net.URLStreamHandler class. Its static constructor
 * caches the class handle and the no-argument constructor. Subclasses either create a new Java
 * object or wrap an existing reference.
 */
using Caffeine.Jni;

namespace java.net
{
   public abstract class URLStreamHandler : java.lang.Object
   {
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      
      static URLStreamHandler()
      {
         clazz = JClass.ForName("java/net/URLStreamHandler");
         ctor0 = clazz.GetConstructor("()V");
      }
      
      public URLStreamHandler() : base(ctor0)
      {
      }
      
      protected URLStreamHandler(JConstructor ctr, params object[] args)
         : base(ctr, args)
      {
      }
      
      public URLStreamHandler(JObject other) : base(other)
      {
      }
      
      public static JClass JClass
      {
         get
         {
            return clazz;
         }
      }
   }
}
