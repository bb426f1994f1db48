/*
 * Wraps the Java MessageFormat class so that .NET code can call it through JNI. The static
 * constructor looks up the Java class and every constructor and method handle once, by name and
 * JNI type descriptor. Each instance method then forwards to its handle, with this wrapper as the
 * Java receiver. Results come back as raw JNI references and are wrapped again in the .NET type
 * that matches the Java return type. Returned arrays are unpacked through JObjectArray. The nested
 * Field class follows the same pattern but resolves only its Java class.
 */
namespace java.text {
    /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.text.MessageFormat
*/
    public class MessageFormat : Format {
        /// <summary>
        /// Handle to the Java class, resolved once in the static constructor and shared by all
        /// instances; every constructor and method handle below is obtained from it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        /// <summary>
        /// format_mid0 and format_mid17 are two different Java overloads, one taking an Object
        /// array and one taking a single Object, so each keeps its own handle and its own wrapper
        /// method.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod format_mid0;
        private static readonly Caffeine.Jni.JMethod format_mid1;
        private static readonly Caffeine.Jni.JMethod parse_mid2;
        private static readonly Caffeine.Jni.JMethod parse_mid3;
        private static readonly Caffeine.Jni.JMethod getFormats_mid4;
        private static readonly Caffeine.Jni.JMethod getLocale_mid5;
        private static readonly Caffeine.Jni.JMethod setFormat_mid6;
        private static readonly Caffeine.Jni.JMethod setLocale_mid7;
        private static readonly Caffeine.Jni.JMethod applyPattern_mid8;
        private static readonly Caffeine.Jni.JMethod toPattern_mid9;
        private static readonly Caffeine.Jni.JMethod getFormatsByArgumentIndex_mid10;
        private static readonly Caffeine.Jni.JMethod setFormatByArgumentIndex_mid11;
        private static readonly Caffeine.Jni.JMethod setFormats_mid12;
        private static readonly Caffeine.Jni.JMethod setFormatsByArgumentIndex_mid13;
        private static readonly Caffeine.Jni.JMethod equals_mid14;
        private static readonly Caffeine.Jni.JMethod hashCode_mid15;
        private static readonly Caffeine.Jni.JMethod clone_mid16;
        private static readonly Caffeine.Jni.JMethod format_mid17;
        private static readonly Caffeine.Jni.JMethod formatToCharacterIterator_mid18;
        private static readonly Caffeine.Jni.JMethod parseObject_mid19;
        /// <summary>
        /// Runs once before the type is first used. The descriptor strings are JNI signatures, so
        /// "(Ljava/lang/String;)V" is a method that takes one String and returns void. If any
        /// lookup here throws, the runtime rethrows that failure on every later use of the type, so
        /// the whole wrapper becomes unusable.
        /// </summary>
        static MessageFormat() {
            clazz = Caffeine.Jni.JClass.ForName("java/text/MessageFormat"); // clazz
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); // ctor0
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Locale;)V"); // ctor1
            format_mid0 = clazz.GetMethod("format", "([Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            // Resolved with GetStaticMethod rather than GetMethod because this Java format(String,
            // Object[]) is static; the static wrapper below calls it without a receiver.
            format_mid1 = clazz.GetStaticMethod("format", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/lang/String;");
            parse_mid2 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)[Ljava/lang/Object;");
            parse_mid3 = clazz.GetMethod("parse", "(Ljava/lang/String;)[Ljava/lang/Object;");
            getFormats_mid4 = clazz.GetMethod("getFormats", "()[Ljava/text/Format;");
            getLocale_mid5 = clazz.GetMethod("getLocale", "()Ljava/util/Locale;");
            setFormat_mid6 = clazz.GetMethod("setFormat", "(ILjava/text/Format;)V");
            setLocale_mid7 = clazz.GetMethod("setLocale", "(Ljava/util/Locale;)V");
            applyPattern_mid8 = clazz.GetMethod("applyPattern", "(Ljava/lang/String;)V");
            toPattern_mid9 = clazz.GetMethod("toPattern", "()Ljava/lang/String;");
            getFormatsByArgumentIndex_mid10 = clazz.GetMethod("getFormatsByArgumentIndex", "()[Ljava/text/Format;");
            setFormatByArgumentIndex_mid11 = clazz.GetMethod("setFormatByArgumentIndex", "(ILjava/text/Format;)V");
            setFormats_mid12 = clazz.GetMethod("setFormats", "([Ljava/text/Format;)V");
            setFormatsByArgumentIndex_mid13 = clazz.GetMethod("setFormatsByArgumentIndex", "([Ljava/text/Format;)V");
            equals_mid14 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid15 = clazz.GetMethod("hashCode", "()I");
            clone_mid16 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            format_mid17 = clazz.GetMethod("format", "(Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            formatToCharacterIterator_mid18 = clazz.GetMethod("formatToCharacterIterator", "(Ljava/lang/Object;)Ljava/text/AttributedCharacterIterator;");
            parseObject_mid19 = clazz.GetMethod("parseObject", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Creates a new Java MessageFormat from a pattern by handing the matching constructor
        /// handle and argument to the base class; the next overload does the same but also passes a
        /// Locale.
        /// </summary>
        public MessageFormat(java.lang.String arg0) : base(ctor0, arg0) { }
        public MessageFormat(java.lang.String arg0, java.util.Locale arg1) : base(ctor1, arg0, arg1) { }
        /// <summary>
        /// Lets subclasses pass their own constructor handle and arguments to the base class.
        /// </summary>
        protected MessageFormat(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java object reference instead of creating a new Java object.
        /// </summary>
        public MessageFormat(Caffeine.Jni.JObject other) : base(other) { }
        /// <summary>
        /// Exposes the resolved Java class to code that needs the raw handle.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Formats an argument array into the given StringBuffer and tracks the FieldPosition. The
        /// returned JNI reference is wrapped in a fresh StringBuffer, so comparing it with arg1 by
        /// .NET reference says nothing about whether the Java buffers are the same.
        /// </summary>
        public java.lang.StringBuffer format(java.lang.Object[] arg0, java.lang.StringBuffer arg1, FieldPosition arg2) {
            java.lang.StringBuffer return_;
            return_ = new java.lang.StringBuffer(format_mid0
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1, (object)arg2));
            return return_;
        }
        /// <summary>
        /// Passes null as the receiver because the handle is a static Java method; arg0 is the
        /// pattern and arg1 holds the values that are applied to it.
        /// </summary>
        public static java.lang.String format(java.lang.String arg0, java.lang.Object[] arg1) {
            java.lang.String return_;
            return_ = new java.lang.String(format_mid1
              .CallObject((Caffeine.Jni.JObject)null, (object)arg0, (object)arg1));
            return return_;
        }
        /// <summary>
        /// The Java result is an object array. The raw reference is wrapped as a JObjectArray, and
        /// its Elements are cast through object, so the array type is checked only at run time. An
        /// incompatible element array type throws InvalidCastException here.
        /// </summary>
        public virtual java.lang.Object[] parse(java.lang.String arg0, ParsePosition arg1) {
            Caffeine.Jni.JObject return_;
            Caffeine.Jni.JObjectArray jvalue_return;
            return_ = parse_mid2
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
            jvalue_return = new Caffeine.Jni.JObjectArray(return_);
            return (java.lang.Object[])(object)jvalue_return.Elements;
        }
        /// <summary>
        /// Same unpacking as the overload above, but without a ParsePosition.
        /// </summary>
        public virtual java.lang.Object[] parse(java.lang.String arg0) {
            Caffeine.Jni.JObject return_;
            Caffeine.Jni.JObjectArray jvalue_return;
            return_ = parse_mid3
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0);
            jvalue_return = new Caffeine.Jni.JObjectArray(return_);
            return (java.lang.Object[])(object)jvalue_return.Elements;
        }
        /// <summary>
        /// Elements is cast to FormatJNIImpl[] and returned as Format[]. The cast succeeds only
        /// when the runtime type of Elements is an array of FormatJNIImpl or of a subclass of it.
        /// </summary>
        public virtual Format[] getFormats() {
            Caffeine.Jni.JObject return_;
            Caffeine.Jni.JObjectArray jvalue_return;
            return_ = getFormats_mid4
              .CallObject((Caffeine.Jni.JObject)this);
            jvalue_return = new Caffeine.Jni.JObjectArray(return_);
            return (FormatJNIImpl[])(object)jvalue_return.Elements;
        }
        public virtual java.util.Locale getLocale() {
            java.util.Locale return_;
            return_ = new java.util.Locale(getLocale_mid5
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// No index check is done here; arg0 goes to the Java method unchanged, together with the
        /// Format reference.
        /// </summary>
        public virtual void setFormat(int arg0, Format arg1) {
            setFormat_mid6
              .CallVoid((Caffeine.Jni.JObject)this, arg0, (object)arg1);
        }
        public virtual void setLocale(java.util.Locale arg0) {
            setLocale_mid7
              .CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
        }
        /// <summary>
        /// Replaces the pattern of the Java object; the method handles are static and are not
        /// affected.
        /// </summary>
        public virtual void applyPattern(java.lang.String arg0) {
            applyPattern_mid8
              .CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
        }
        public virtual java.lang.String toPattern() {
            java.lang.String return_;
            return_ = new java.lang.String(toPattern_mid9
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// Unpacks and casts the result in the same way as getFormats, but through its own method
        /// handle.
        /// </summary>
        public virtual Format[] getFormatsByArgumentIndex() {
            Caffeine.Jni.JObject return_;
            Caffeine.Jni.JObjectArray jvalue_return;
            return_ = getFormatsByArgumentIndex_mid10
              .CallObject((Caffeine.Jni.JObject)this);
            jvalue_return = new Caffeine.Jni.JObjectArray(return_);
            return (FormatJNIImpl[])(object)jvalue_return.Elements;
        }
        public virtual void setFormatByArgumentIndex(int arg0, Format arg1) {
            setFormatByArgumentIndex_mid11
              .CallVoid((Caffeine.Jni.JObject)this, arg0, (object)arg1);
        }
        /// <summary>
        /// The .NET array is passed as one argument; converting it to a Java array is left to the
        /// call layer.
        /// </summary>
        public virtual void setFormats(Format[] arg0) {
            setFormats_mid12
              .CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
        }
        public virtual void setFormatsByArgumentIndex(Format[] arg0) {
            setFormatsByArgumentIndex_mid13
              .CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
        }
        /// <summary>
        /// Equality and the hash code are computed by the Java object. Two wrappers around equal
        /// Java objects therefore compare equal through these methods, whatever their .NET
        /// reference identity.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            bool return_;
            return_ = equals_mid14
              .CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
            return return_;
        }
        public override int hashCode() {
            int return_;
            return_ = hashCode_mid15
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        /// <summary>
        /// The copy is made on the Java side and comes back typed only as java.lang.Object. To use
        /// it as a MessageFormat, wrap it again with the constructor that takes a JNI reference.
        /// </summary>
        public override java.lang.Object clone() {
            java.lang.Object return_;
            return_ = new java.lang.Object(clone_mid16
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// Sealed, so subclasses of this wrapper cannot replace the overload that takes a single
        /// Object; it forwards to the Java method that takes one Object.
        /// </summary>
        public sealed override java.lang.StringBuffer format(java.lang.Object arg0, java.lang.StringBuffer arg1, FieldPosition arg2) {
            java.lang.StringBuffer return_;
            return_ = new java.lang.StringBuffer(format_mid17
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1, (object)arg2));
            return return_;
        }
        /// <summary>
        /// Java returns an interface type, so the reference is wrapped in
        /// AttributedCharacterIteratorJNIImpl, the concrete class that implements that interface
        /// here.
        /// </summary>
        public override AttributedCharacterIterator formatToCharacterIterator(java.lang.Object arg0) {
            AttributedCharacterIterator return_;
            return_ = new AttributedCharacterIteratorJNIImpl(formatToCharacterIterator_mid18
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0));
            return return_;
        }
        /// <summary>
        /// Parses from the position held in arg1; the result is wrapped as a plain
        /// java.lang.Object, whatever its Java class is.
        /// </summary>
        public override java.lang.Object parseObject(java.lang.String arg0, ParsePosition arg1) {
            java.lang.Object return_;
            return_ = new java.lang.Object(parseObject_mid19
              .CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1));
            return return_;
        }
        /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.text.MessageFormat.Field
*/
        public class Field : Format.Field {
            /// <summary>
            /// Handle to the nested Java class, resolved once. Field resolves no constructors, so
            /// instances come only from wrapping an existing reference or from a subclass.
            /// </summary>
            private static readonly Caffeine.Jni.JClass clazz;
            static Field() {
                clazz = Caffeine.Jni.JClass.ForName("java/text/MessageFormat$Field"); // clazz
            }
            protected Field(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }
            public Field(Caffeine.Jni.JObject other) : base(other) { }
            public static Caffeine.Jni.JClass JClass {
                get {
                    return clazz;
                }
            }
        }
    }
}
