/*
 * Mirrors the Java SAXResult class: C# code can construct a new Java SAXResult, optionally with a
 * ContentHandler, or wrap an existing one, then read and set its handler, lexical handler and
 * system ID over JNI. Two constructor handles and six method IDs are resolved once in the static
 * constructor. Getters wrap returned Java objects in C# wrapper types, and setters forward their
 * argument with CallVoid. Unlike the JNIImpl types, the class is unsealed and its methods are
 * virtual, so subclasses can override them.
 */
namespace javax.xml.transform.sax {
    using System;
    using Caffeine.Jni;
    
    public class SAXResult : global::java.lang.Object, global::javax.xml.transform.Result {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getHandler_mid0;
        private static readonly JMethod getSystemId_mid1;
        private static readonly JMethod setSystemId_mid2;
        private static readonly JMethod setHandler_mid3;
        private static readonly JMethod getLexicalHandler_mid4;
        private static readonly JMethod setLexicalHandler_mid5;
        static SAXResult() {
            clazz = JClass.ForName("javax/xml/transform/sax/SAXResult");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Lorg/xml/sax/ContentHandler;)V");
            getHandler_mid0 = clazz.GetMethod("getHandler", "()Lorg/xml/sax/ContentHandler;");
            getSystemId_mid1 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            setSystemId_mid2 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
            setHandler_mid3 = clazz.GetMethod("setHandler", "(Lorg/xml/sax/ContentHandler;)V");
            getLexicalHandler_mid4 = clazz.GetMethod("getLexicalHandler", "()Lorg/xml/sax/ext/LexicalHandler;");
            setLexicalHandler_mid5 = clazz.GetMethod("setLexicalHandler", "(Lorg/xml/sax/ext/LexicalHandler;)V");
        }
        /// <summary>
        /// Runs the Java no-argument constructor through ctor0 with an empty argument array.
        /// </summary>
        public SAXResult() : base(ctor0, new object[]{}) {
        }
        public SAXResult(global::org.xml.sax.ContentHandler arg0) : base(ctor1, new object[] { arg0 }) {
        }
        /// <summary>
        /// For subclasses: passes a chosen Java constructor and its arguments to the base.
        /// </summary>
        protected SAXResult(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps an existing Java SAXResult instead of creating a new one.
        /// </summary>
        public SAXResult(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Each call returns a new ContentHandlerJNIImpl around the Java reference, not the C#
        /// object that was passed to setHandler.
        /// </summary>
        public virtual global::org.xml.sax.ContentHandler getHandler() {
            return new global::org.xml.sax.ContentHandlerJNIImpl(getHandler_mid0.CallObject(this));
        }
        public virtual global::java.lang.String getSystemId() {
            return new global::java.lang.String(getSystemId_mid1.CallObject(this));
        }
        public virtual void setSystemId(global::java.lang.String arg0) {
            setSystemId_mid2.CallVoid(this, arg0);
        }
        public virtual void setHandler(global::org.xml.sax.ContentHandler arg0) {
            setHandler_mid3.CallVoid(this, arg0);
        }
        public virtual global::org.xml.sax.ext.LexicalHandler getLexicalHandler() {
            // The lexical handler comes back wrapped as LexicalHandlerJNIImpl, in the same way as
            // getHandler.
            return new global::org.xml.sax.ext.LexicalHandlerJNIImpl(getLexicalHandler_mid4.CallObject(this));
        }
        public virtual void setLexicalHandler(global::org.xml.sax.ext.LexicalHandler arg0) {
            setLexicalHandler_mid5.CallVoid(this, arg0);
        }
    }
}
