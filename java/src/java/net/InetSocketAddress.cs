/*
 * Wraps a Java java.net.InetSocketAddress through JNI so .NET code can create and query it. The
 * static constructor looks up the Java class and all its constructor and method handles once, by
 * JNI type signature. Each constructor passes its handle and arguments to the base wrapper. Each
 * instance method passes this wrapper as the receiver to its cached handle. Object results come
 * back as raw references and are wrapped in new InetAddress or lang.String wrappers, while int and
 * boolean results pass straight through.
 */
using Caffeine.Jni;

namespace java.net
{
   public class InetSocketAddress : SocketAddress
   {
      /// <summary>
      /// Class handle shared by every instance and also exposed through the JClass property.
      /// </summary>
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JConstructor ctor2;
      private static readonly JMethod getAddress_mid0;
      private static readonly JMethod getHostName_mid1;
      private static readonly JMethod getPort_mid2;
      private static readonly JMethod isUnresolved_mid3;
      private static readonly JMethod createUnresolved_mid4;
      private static readonly JMethod getHostString_mid5;
      private static readonly JMethod equals_mid6;
      private static readonly JMethod toString_mid7;
      private static readonly JMethod hashCode_mid8;
      
      /// <summary>
      /// Runs once before first use. Each signature string must match the Java declaration exactly:
      /// "(Ljava/lang/String;I)V" selects the constructor that takes a String and an int and
      /// returns void.
      /// </summary>
      static InetSocketAddress()
      {
         clazz =
            JClass.ForName("java/net/InetSocketAddress");
         ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
         ctor1 = clazz.GetConstructor("(Ljava/net/InetAddress;I)V");
         // "(I)V" selects the constructor that takes only a port.
         ctor2 = clazz.GetConstructor("(I)V");
         getAddress_mid0 = clazz.GetMethod("getAddress", "()Ljava/net/InetAddress;");
         getHostName_mid1 = clazz.GetMethod("getHostName", "()Ljava/lang/String;");
         getPort_mid2 = clazz.GetMethod("getPort", "()I");
         isUnresolved_mid3 = clazz.GetMethod("isUnresolved", "()Z");
         createUnresolved_mid4 = clazz.GetStaticMethod("createUnresolved", "(Ljava/lang/String;I)Ljava/net/InetSocketAddress;");
         getHostString_mid5 = clazz.GetMethod("getHostString", "()Ljava/lang/String;");
         equals_mid6 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
         toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
         hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
      }
      
      public InetSocketAddress(lang.String arg0, int arg1)
         : base(ctor0, arg0, arg1)
      {
      }
      
      public InetSocketAddress(InetAddress arg0, int arg1)
         : base(ctor1, arg0, arg1)
      {
      }
      
      public InetSocketAddress(int arg0)
         : base(ctor2, arg0)
      {
      }
      
      /// <summary>
      /// Lets subclasses choose any Java constructor handle and pass its arguments through
      /// unchanged.
      /// </summary>
      protected InetSocketAddress(JConstructor ctr, params object[] args)
         : base(ctr, args)
      {
      }
      
      /// <summary>
      /// Wraps a Java object that already exists instead of constructing a new one.
      /// </summary>
      public InetSocketAddress(JObject other)
         : base(other)
      {
      }
      
      public static JClass JClass
      {
         get
         {
            return clazz;
         }
      }
      
      public InetAddress getAddress()
      {
         // The returned reference is wrapped as an InetAddress without any further conversion.
         return new InetAddress(getAddress_mid0.CallObject(this));
      }
      
      public lang.String getHostName()
      {
         return new lang.String(getHostName_mid1.CallObject(this));
      }
      
      public int getPort()
      {
         return getPort_mid2.CallInt(this);
      }
      
      public bool isUnresolved()
      {
         return isUnresolved_mid3.CallBoolean(this);
      }
      
      /// <summary>
      /// The handle came from GetStaticMethod, so null is passed in place of a receiver. The host
      /// string and port go to the Java factory as its two arguments.
      /// </summary>
      public static InetSocketAddress createUnresolved(lang.String arg0, int arg1)
      {
         return new InetSocketAddress(createUnresolved_mid4.CallObject(null, arg0, arg1));
      }
      
      public lang.String getHostString()
      {
         return new lang.String(getHostString_mid5.CallObject(this));
      }
      
      /// <summary>
      /// Sealed, together with hashCode, so subclasses cannot change equality or hashing. Both stay
      /// delegated to the Java object.
      /// </summary>
      public sealed override bool equals(lang.Object arg0)
      {
         return equals_mid6.CallBoolean(this, arg0);
      }
      
      public override lang.String toString()
      {
         return new lang.String(toString_mid7.CallObject(this));
      }
      
      public sealed override int hashCode()
      {
         return hashCode_mid8.CallInt(this);
      }
   }
}
