/*
 * Wraps a Java java.text.DigitList so .NET code can load a number into it and read the number
 * back. The static constructor resolves one handle per wrapped Java method, and each wrapper
 * method forwards to its handle. All state lives in the Java object: the set overloads, append and
 * clear change it, while the getters and toString read it.
 */
namespace java.text {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.text.DigitList.
    /// </summary>
    internal sealed class DigitList : java.lang.Object, java.lang.Cloneable {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.DigitList
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JMethod append_mid0;
        
        private static readonly JMethod clone_mid1;
        
        private static readonly JMethod getLong_mid2;
        
        private static readonly JMethod getDouble_mid3;
        
        private static readonly JMethod clear_mid4;
        
        private static readonly JMethod set_mid5;
        
        private static readonly JMethod set_mid6;
        
        private static readonly JMethod set_mid7;
        
        private static readonly JMethod getBigDecimal_mid8;
        
        private static readonly JMethod equals_mid9;
        
        private static readonly JMethod toString_mid10;
        
        private static readonly JMethod hashCode_mid11;
        
        static DigitList() {
            clazz = JClass.ForName("java/text/DigitList");
            append_mid0 = clazz.GetMethod("append", "(C)V");
            clone_mid1 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            getLong_mid2 = clazz.GetMethod("getLong", "()J");
            getDouble_mid3 = clazz.GetMethod("getDouble", "()D");
            clear_mid4 = clazz.GetMethod("clear", "()V");
            set_mid5 = clazz.GetMethod("set", "(ZJ)V");
            set_mid6 = clazz.GetMethod("set", "(ZDI)V");
            set_mid7 = clazz.GetMethod("set", "(ZJI)V");
            getBigDecimal_mid8 = clazz.GetMethod("getBigDecimal", "()Ljava/math/BigDecimal;");
            equals_mid9 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid10 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid11 = clazz.GetMethod("hashCode", "()I");
        }
        
        protected DigitList(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Constructs a new <code>DigitList</code> that wraps an existing JNI <code>java/text/DigitList</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/DigitList</code>
        /// </param>
        public DigitList(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public void append(char arg0) {
            append_mid0.CallVoid(this, arg0);
        }
        
        public java.lang.Object clone() {
            // The copy comes back as a plain java.lang.Object wrapper, not as a DigitList, so
            // DigitList members are not available on it as returned.
            java.lang.Object __ret = new java.lang.Object(clone_mid1.CallObject(this));
            return __ret;
        }
        
        public long getLong() {
            return getLong_mid2.CallLong(this);
        }
        
        public double getDouble() {
            return getDouble_mid3.CallDouble(this);
        }
        
        public void clear() {
            clear_mid4.CallVoid(this);
        }
        
        public void set(bool arg0, long arg1) {
            set_mid5.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// C# overload resolution chooses the Java method. set(true, 5, 2) with an int 5 binds to
        /// the long form below, because int converts better to long than to double, and so it calls
        /// "(ZJI)V". Passing 5.0 reaches this double form.
        /// </summary>
        public void set(bool arg0, double arg1, int arg2) {
            set_mid6.CallVoid(this, arg0, arg1, arg2);
        }
        
        public void set(bool arg0, long arg1, int arg2) {
            set_mid7.CallVoid(this, arg0, arg1, arg2);
        }
        
        public java.math.BigDecimal getBigDecimal() {
            java.math.BigDecimal __ret = new java.math.BigDecimal(getBigDecimal_mid8.CallObject(this));
            return __ret;
        }
        
        /// <summary>
        /// Equality, hashing and text all come from the Java object, so two C# wrappers compare as
        /// Java's equals decides and not by reference.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            return equals_mid9.CallBoolean(this, arg0);
        }
        
        public override java.lang.String toString() {
            java.lang.String __ret = new java.lang.String(toString_mid10.CallObject(this));
            return __ret;
        }
        
        public override int hashCode() {
            return hashCode_mid11.CallInt(this);
        }
    }
}
