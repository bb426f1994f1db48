/*
 * Wraps Java's java.nio.charset.UnmappableCharacterException as a CharacterCodingException proxy.
 * The static constructor resolves the class, its (int) constructor and two instance methods.
 * getInputLength and getMessage then call those methods on the wrapped Java object.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio.charset {
    public class UnmappableCharacterException: CharacterCodingException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getInputLength_mid0;
        private static readonly JMethod getMessage_mid1;
        static UnmappableCharacterException() {
            clazz = JClass.ForName("java/nio/charset/UnmappableCharacterException");
            ctor0 = clazz.GetConstructor("(I)V");
            getInputLength_mid0 = clazz.GetMethod("getInputLength", "()I");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }
        /// <summary>
        /// The int goes to the Java (I)V constructor as the input length that getInputLength later
        /// reports.
        /// </summary>
        public UnmappableCharacterException(int arg0): base(ctor0, arg0) {}
        protected UnmappableCharacterException(JConstructor ctr, params object[] args): base(ctr, args) {}
        public UnmappableCharacterException(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
        public virtual int getInputLength() {
            var a = getInputLength_mid0.CallInt(this);
            return a;
        }
        /// <summary>
        /// Overrides the inherited getMessage so the text comes from this class's own resolved Java
        /// method, wrapped in a new java.lang.String.
        /// </summary>
        public override java.lang.String getMessage() {
            var a = new java.lang.String(getMessage_mid1.CallObject(this));
            return a;
        }
    }
}
