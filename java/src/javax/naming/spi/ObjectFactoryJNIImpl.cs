/*
 * Lets .NET code call getObjectInstance on a Java object implementing
 * javax.naming.spi.ObjectFactory, which it receives as an existing JObject. The method handle is
 * resolved once from the interface. Each call passes its four arguments in order and wraps the
 * returned reference as a java.lang.Object.
 */
namespace javax.naming.spi
{
    using global::System;
    
    
    public sealed class ObjectFactoryJNIImpl : global::java.lang.Object, global::javax.naming.spi.ObjectFactory {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JMethod getObjectInstance_mid0;
        
        static ObjectFactoryJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/spi/ObjectFactory");
            // The descriptor is split over two string literals that C# joins at compile time, so
            // Hashtab plus le reads Hashtable. Any edit must keep the joined text an exact JNI
            // descriptor.
            getObjectInstance_mid0 = clazz.GetMethod("getObjectInstance", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtab" +
                    "le;)Ljava/lang/Object;");
        }
        
        public ObjectFactoryJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public unsafe global::java.lang.Object getObjectInstance(
                    global::java.lang.Object arg0, 
                    global::javax.naming.Name arg1, 
                    global::javax.naming.Context arg2, 
                    global::java.util.Hashtable arg3) {
            global::Caffeine.Jni.JMethod a_Meth = getObjectInstance_mid0;
            global::javax.naming.spi.ObjectFactoryJNIImpl a_This = this;
            global::java.lang.Object a_RetVal;
            object[] a_Args = new object[4];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Args[2] = arg2;
            a_Args[3] = arg3;
            a_RetVal = new global::java.lang.Object(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
    }
}
