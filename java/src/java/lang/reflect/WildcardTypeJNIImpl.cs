/*
 * Exposes a Java java.lang.reflect.WildcardType object to C# through JNI. The static constructor
 * looks up the interface by name, resolves the two no-argument bound getters by their JNI
 * descriptors, and caches the handles in static fields. C# fills these fields before any instance
 * method can run. Each bound getter invokes its cached method on the wrapped object and converts
 * the returned Java array into a C# array.
 */
using async = System.Threading.Tasks;
namespace java.lang.reflect
{
    public sealed class WildcardTypeJNIImpl : global::java.lang.Object, global::java.lang.reflect.WildcardType, global::java.lang.reflect.Type
    {
        static WildcardTypeJNIImpl()
        {
            global::Caffeine.Jni.JClass localClass; localClass = global::Caffeine.Jni.JClass.ForName("java/lang/reflect/WildcardType");
            global::java.lang.reflect.WildcardTypeJNIImpl.getLowerBounds_mid0 = localClass.GetMethod("getLowerBounds", "()[Ljava/lang/reflect/Type;");
            global::java.lang.reflect.WildcardTypeJNIImpl.getUpperBounds_mid1 = localClass.GetMethod("getUpperBounds", "()[Ljava/lang/reflect/Type;");
            clazz = localClass;
        }
        
        private static global::Caffeine.Jni.JClass clazz;
        
        public WildcardTypeJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static new global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public global::java.lang.reflect.Type[] getLowerBounds() {
            global::Caffeine.Jni.JObject __jobject;
            global::Caffeine.Jni.JObjectArray __jarr;
            try {
                __jobject = getLowerBounds_mid0.CallObject(this);
                __jarr = new global::Caffeine.Jni.JObjectArray(__jobject);
                // Casting through object leaves the check to run time: the array that Elements
                // holds must be a TypeJNIImpl[] or of a derived element type, or the cast throws
                // InvalidCastException.
                return (global::java.lang.reflect.TypeJNIImpl[])(object)__jarr.Elements;
            } finally {
            }
        }
        
        public global::java.lang.reflect.Type[] getUpperBounds() {
            global::Caffeine.Jni.JObject __jobject;
            global::Caffeine.Jni.JObjectArray __jarr;
            try {
                __jobject = getUpperBounds_mid1.CallObject(this);
                __jarr = new global::Caffeine.Jni.JObjectArray(__jobject);
                return (global::java.lang.reflect.TypeJNIImpl[])(object)__jarr.Elements;
            } finally {
            }
        }
        
        private static global::Caffeine.Jni.JMethod getLowerBounds_mid0;
        
        private static global::Caffeine.Jni.JMethod getUpperBounds_mid1;
    }
}
