/*
 * Wraps the Java jar Manifest through JNI. The static constructor resolves the class, three
 * constructors and nine methods once, and each method forwards to the Java object. Reading and
 * writing go through Java stream wrappers. Attribute lookups return new Attributes or Map wrappers
 * around the Java results.
 */
namespace java.util.jar {
    /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.util.jar.Manifest
*/
    public class Manifest : java.lang.Object, java.lang.Cloneable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JMethod clone_mid0;
        private static readonly Caffeine.Jni.JMethod clear_mid1;
        private static readonly Caffeine.Jni.JMethod write_mid2;
        private static readonly Caffeine.Jni.JMethod read_mid3;
        private static readonly Caffeine.Jni.JMethod getAttributes_mid4;
        private static readonly Caffeine.Jni.JMethod getMainAttributes_mid5;
        private static readonly Caffeine.Jni.JMethod getEntries_mid6;
        private static readonly Caffeine.Jni.JMethod equals_mid7;
        private static readonly Caffeine.Jni.JMethod hashCode_mid8;
        static Manifest() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/jar/Manifest"); // clazz
            ctor0 = clazz.GetConstructor("(Ljava/util/jar/Manifest;)V"); // ctor0
            ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;)V"); // ctor1
            ctor2 = clazz.GetConstructor("()V"); // ctor2
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            clear_mid1 = clazz.GetMethod("clear", "()V");
            write_mid2 = clazz.GetMethod("write", "(Ljava/io/OutputStream;)V");
            read_mid3 = clazz.GetMethod("read", "(Ljava/io/InputStream;)V");
            getAttributes_mid4 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;)Ljava/util/jar/Attributes;");
            getMainAttributes_mid5 = clazz.GetMethod("getMainAttributes", "()Ljava/util/jar/Attributes;");
            getEntries_mid6 = clazz.GetMethod("getEntries", "()Ljava/util/Map;");
            equals_mid7 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
        }
        /// <summary>
        /// Copies another manifest through ctor0; the next two constructors build a manifest from
        /// an input stream or create an empty one.
        /// </summary>
        public Manifest(Manifest arg0) : base(ctor0, arg0) { }
        public Manifest(java.io.InputStream arg0) : base(ctor1, arg0) { }
        public Manifest() : base(ctor2) { }
        protected Manifest(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java reference without creating a new manifest.
        /// </summary>
        public Manifest(Caffeine.Jni.JObject other) : base(other) { }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The copy is made by Java and comes back typed only as java.lang.Object. It must be
        /// wrapped again to be used as a Manifest.
        /// </summary>
        public virtual java.lang.Object clone() {
            java.lang.Object return_;
            return_ = new java.lang.Object(clone_mid0
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        public virtual void clear() {
            clear_mid1
              .CallVoid((Caffeine.Jni.JObject)this);
        }
        /// <summary>
        /// The stream is passed as a Java reference; this wrapper does not open, flush or close it.
        /// The same holds for read.
        /// </summary>
        public virtual void write(java.io.OutputStream arg0) {
            write_mid2
              .CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
        }
        public virtual void read(java.io.InputStream arg0) {
            read_mid3
              .CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
        }
        /// <summary>
        /// Looks up the attributes of the entry named arg0 and wraps the Java result in a new
        /// Attributes.
        /// </summary>
        public virtual Attributes getAttributes(java.lang.String arg0) {
            Attributes return_;
            return_ = new Attributes(getAttributes_mid4
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0));
            return return_;
        }
        public virtual Attributes getMainAttributes() {
            Attributes return_;
            return_ = new Attributes(getMainAttributes_mid5
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// The Java Map comes back as an interface reference, so it is wrapped in MapJNIImpl, the
        /// concrete class that implements that interface here.
        /// </summary>
        public virtual Map getEntries() {
            Map return_;
            return_ = new MapJNIImpl(getEntries_mid6
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// Equality and the hash code are computed by the Java object, not from the identity of the
        /// .NET wrapper.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            bool return_;
            return_ = equals_mid7
              .CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
            return return_;
        }
        public override int hashCode() {
            int return_;
            return_ = hashCode_mid8
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
    }
}
