/*
 * Lets an existing Java java.text.NumberFormat object serve as the C# NumberFormat type. It
 * supplies the long and double format methods and parse as JNI calls on the wrapped object, using
 * handles resolved once on the Java class.
 */
namespace java.text {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.text.NumberFormat.
    /// </summary>
    public sealed class NumberFormatJNIImpl : NumberFormat {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.NumberFormat
        /// </summary>
        private static readonly JClass clazz;
        
        /// <summary>
        /// Assigned in C# rather than fetched through JNI; these are the field identifiers Java's
        /// NumberFormat uses with FieldPosition.
        /// </summary>
        public static readonly int INTEGER_FIELD = 0;
        
        public static readonly int FRACTION_FIELD = 1;
        
        private static readonly JMethod format_mid0;
        
        private static readonly JMethod format_mid3;
        
        private static readonly JMethod parse_mid6;
        
        static NumberFormatJNIImpl() {
            clazz = JClass.ForName("java/text/NumberFormat");
            // The two format overloads differ only in their first JNI code, J or D. The static
            // type of the C# argument decides which one runs, so format(3, ...) with an int
            // literal goes to the long form.
            format_mid0 = clazz.GetMethod("format", "(JLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            format_mid3 = clazz.GetMethod("format", "(DLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
            parse_mid6 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Number;");
        }
        
        /// <summary>
        /// Constructs a new <code>NumberFormatJNIImpl</code> that wraps an existing JNI <code>java/text/NumberFormat</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/NumberFormat</code>
        /// </param>
        public NumberFormatJNIImpl(JObject other) : 
                base(other) {
        }
        
        public override java.lang.StringBuffer format(long arg0, java.lang.StringBuffer arg1, FieldPosition arg2) {
            java.lang.StringBuffer __ret = new java.lang.StringBuffer(format_mid0.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }
        
        public override java.lang.StringBuffer format(double arg0, java.lang.StringBuffer arg1, FieldPosition arg2) {
            java.lang.StringBuffer __ret = new java.lang.StringBuffer(format_mid3.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }
        
        public override java.lang.Number parse(java.lang.String arg0, ParsePosition arg1) {
            // The Java result is wrapped as NumberJNIImpl, so callers get a java.lang.Number
            // whatever Java subclass parse produced.
            java.lang.Number __ret = new java.lang.NumberJNIImpl(parse_mid6.CallObject(this, arg0, arg1));
            return __ret;
        }
    }
}
