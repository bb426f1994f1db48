/*
 * Wraps java.nio.charset.Charset for .NET callers. Charset is abstract here, so its static
 * factories forName and defaultCharset return CharsetJNIImpl, the concrete sealed subclass that
 * fills in contains, newEncoder and newDecoder with its own cached handles. The other instance
 * members forward to Java through method handles that the static constructor resolves once. Each
 * returned Java object is wrapped in a new .NET wrapper of the matching type, such as String,
 * SetJNIImpl or SortedMapJNIImpl. Static Java methods are called with null as the target because
 * they have no receiver.
 */
namespace java.nio.charset
{
    using global::System;
    using global::Caffeine.Jni;

    public abstract class Charset : global::java.lang.Object, global::java.lang.Comparable
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod name_mid0;
        private static readonly Caffeine.Jni.JMethod forName_mid1;
        private static readonly Caffeine.Jni.JMethod compareTo_mid2;
        private static readonly Caffeine.Jni.JMethod compareTo_mid3;
        private static readonly Caffeine.Jni.JMethod contains_mid4;
        private static readonly Caffeine.Jni.JMethod decode_mid5;
        private static readonly Caffeine.Jni.JMethod encode_mid6;
        private static readonly Caffeine.Jni.JMethod encode_mid7;
        private static readonly Caffeine.Jni.JMethod isRegistered_mid8;
        private static readonly Caffeine.Jni.JMethod defaultCharset_mid9;
        private static readonly Caffeine.Jni.JMethod isSupported_mid10;
        private static readonly Caffeine.Jni.JMethod newEncoder_mid11;
        private static readonly Caffeine.Jni.JMethod aliases_mid12;
        private static readonly Caffeine.Jni.JMethod availableCharsets_mid13;
        private static readonly Caffeine.Jni.JMethod canEncode_mid14;
        private static readonly Caffeine.Jni.JMethod displayName_mid15;
        private static readonly Caffeine.Jni.JMethod displayName_mid16;
        private static readonly Caffeine.Jni.JMethod newDecoder_mid17;
        private static readonly Caffeine.Jni.JMethod equals_mid18;
        private static readonly Caffeine.Jni.JMethod toString_mid19;
        private static readonly Caffeine.Jni.JMethod hashCode_mid20;
        
        static Charset()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/charset/Charset");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            // GetStaticMethod is used for forName, defaultCharset, isSupported and
            // availableCharsets, the four Java static methods; the rest are resolved as instance
            // methods.
            forName_mid1 = clazz.GetStaticMethod("forName", "(Ljava/lang/String;)Ljava/nio/charset/Charset;");
            compareTo_mid2 = clazz.GetMethod("compareTo", "(Ljava/nio/charset/Charset;)I");
            // There are two compareTo handles, one typed to Charset and one to Object, matching
            // the two Java descriptors, and each .NET overload calls its own handle.
            compareTo_mid3 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            contains_mid4 = clazz.GetMethod("contains", "(Ljava/nio/charset/Charset;)Z");
            decode_mid5 = clazz.GetMethod("decode", "(Ljava/nio/ByteBuffer;)Ljava/nio/CharBuffer;");
            encode_mid6 = clazz.GetMethod("encode", "(Ljava/lang/String;)Ljava/nio/ByteBuffer;");
            encode_mid7 = clazz.GetMethod("encode", "(Ljava/nio/CharBuffer;)Ljava/nio/ByteBuffer;");
            isRegistered_mid8 = clazz.GetMethod("isRegistered", "()Z");
            defaultCharset_mid9 = clazz.GetStaticMethod("defaultCharset", "()Ljava/nio/charset/Charset;");
            isSupported_mid10 = clazz.GetStaticMethod("isSupported", "(Ljava/lang/String;)Z");
            newEncoder_mid11 = clazz.GetMethod("newEncoder", "()Ljava/nio/charset/CharsetEncoder;");
            aliases_mid12 = clazz.GetMethod("aliases", "()Ljava/util/Set;");
            availableCharsets_mid13 = clazz.GetStaticMethod("availableCharsets", "()Ljava/util/SortedMap;");
            canEncode_mid14 = clazz.GetMethod("canEncode", "()Z");
            displayName_mid15 = clazz.GetMethod("displayName", "(Ljava/util/Locale;)Ljava/lang/String;");
            displayName_mid16 = clazz.GetMethod("displayName", "()Ljava/lang/String;");
            newDecoder_mid17 = clazz.GetMethod("newDecoder", "()Ljava/nio/charset/CharsetDecoder;");
            equals_mid18 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid19 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid20 = clazz.GetMethod("hashCode", "()I");
        }
        
        /// <summary>
        /// Subclasses use this to construct a new Java object from a constructor handle; Charset
        /// itself caches no constructor handle.
        /// </summary>
        protected Charset(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public Charset(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public global::java.lang.String name()
        {
            return new global::java.lang.String(name_mid0.CallObject(this));
        }
        
        /// <summary>
        /// Returns a CharsetJNIImpl because Charset is abstract and cannot be instantiated. The
        /// name in arg0 goes straight to the Java static method.
        /// </summary>
        public static global::java.nio.charset.Charset forName(global::java.lang.String arg0)
        {
            return new global::java.nio.charset.CharsetJNIImpl(forName_mid1.CallObject(null, arg0));
        }
        
        public int compareTo(global::java.nio.charset.Charset arg0)
        {
            return compareTo_mid2.CallInt(this, arg0);
        }
        
        public virtual int compareTo(global::java.lang.Object arg0)
        {
            return compareTo_mid3.CallInt(this, arg0);
        }
        
        /// <summary>
        /// CharsetJNIImpl supplies the override that performs the JNI call, using its own cached
        /// handle.
        /// </summary>
        public abstract bool contains(global::java.nio.charset.Charset arg0);
        
        public global::java.nio.CharBuffer decode(global::java.nio.ByteBuffer arg0)
        {
            return default(global::java.nio.CharBuffer);
        }
        
        public global::java.nio.ByteBuffer encode(global::java.lang.String arg0)
        {
            return default(global::java.nio.ByteBuffer);
        }
        
        public global::java.nio.ByteBuffer encode(global::java.nio.CharBuffer arg0)
        {
            return default(global::java.nio.ByteBuffer);
        }
        
        public bool isRegistered()
        {
            return isRegistered_mid8.CallBoolean(this);
        }
        
        public static global::java.nio.charset.Charset defaultCharset()
        {
            return new CharsetJNIImpl(defaultCharset_mid9.CallObject(null));
        }
        
        /// <summary>
        /// This is a static lookup: the charset name is forwarded with a null target, and the Java
        /// boolean comes back directly, with no wrapper object.
        /// </summary>
        public static bool isSupported(global::java.lang.String arg0)
        {
            return isSupported_mid10.CallBoolean(null, arg0);
        }
        
        public abstract global::java.nio.charset.CharsetEncoder newEncoder();
        
        public global::java.util.Set aliases()
        {
            return new global::java.util.SetJNIImpl(aliases_mid12.CallObject(this));
        }
        
        public static global::java.util.SortedMap availableCharsets()
        {
            return new global::java.util.SortedMapJNIImpl(availableCharsets_mid13.CallObject(null));
        }
        
        public virtual bool canEncode()
        {
            return canEncode_mid14.CallBoolean(this);
        }
        
        /// <summary>
        /// The Locale overload passes arg0 to Java, so the name is localised there. The
        /// parameterless overload below uses its own handle rather than calling this one with a
        /// default locale.
        /// </summary>
        public virtual global::java.lang.String displayName(global::java.util.Locale arg0)
        {
            return new global::java.lang.String(displayName_mid15.CallObject(this, arg0));
        }
        
        public virtual global::java.lang.String displayName()
        {
            return new global::java.lang.String(displayName_mid16.CallObject(this));
        }
        
        public abstract global::java.nio.charset.CharsetDecoder newDecoder();
        
        /// <summary>
        /// These are sealed overrides, so no subclass, CharsetJNIImpl included, can change
        /// equality, hashing or the string form; all three come from the Java object.
        /// </summary>
        public sealed override bool equals(global::java.lang.Object arg0)
        {
            return equals_mid18.CallBoolean(this, arg0);
        }
        
        public sealed override global::java.lang.String toString()
        {
            return new global::java.lang.String(toString_mid19.CallObject(this));
        }
        
        public sealed override int hashCode()
        {
            return hashCode_mid20.CallInt(this);
        }
    }

    /// <summary>
    /// Concrete Charset for references obtained from Java; forName and defaultCharset use it. Its
    /// static constructor looks up the same Java class again and caches only the three handles the
    /// abstract members need. It declares no JClass property of its own, so CharsetJNIImpl.JClass
    /// resolves to the inherited Charset property.
    /// </summary>
    public sealed class CharsetJNIImpl : global::java.nio.charset.Charset
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod contains_mid4;
        private static readonly Caffeine.Jni.JMethod newEncoder_mid11;
        private static readonly Caffeine.Jni.JMethod newDecoder_mid17;
        
        static CharsetJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/charset/Charset");
            contains_mid4 = clazz.GetMethod("contains", "(Ljava/nio/charset/Charset;)Z");
            newEncoder_mid11 = clazz.GetMethod("newEncoder", "()Ljava/nio/charset/CharsetEncoder;");
            newDecoder_mid17 = clazz.GetMethod("newDecoder", "()Ljava/nio/charset/CharsetDecoder;");
        }
        
        public CharsetJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        
        public override bool contains(global::java.nio.charset.Charset arg0)
        {
            return contains_mid4.CallBoolean(this, arg0);
        }
        
        public override global::java.nio.charset.CharsetEncoder newEncoder()
        {
            // Each call wraps the Java encoder in a new CharsetEncoderJNIImpl; newDecoder below
            // follows the same pattern with CharsetDecoderJNIImpl.
            return new CharsetEncoderJNIImpl(newEncoder_mid11.CallObject(this));
        }
        
        public override global::java.nio.charset.CharsetDecoder newDecoder()
        {
            return new CharsetDecoderJNIImpl(newDecoder_mid17.CallObject(this));
        }
    }
}
