/*
 * Lets C# drive a Java XMLEventWriter through JNI: writing single events or every event from a
 * reader, flushing, closing, and managing namespace prefixes and context. The static constructor
 * binds the interface and nine method IDs once; each method forwards its arguments to the wrapped
 * Java object. Only getNamespaceContext and getPrefix return values, and both wrap them before
 * returning.
 */
namespace javax.xml.stream {
    using System;
    using Caffeine.Jni;
    
    public sealed class XMLEventWriterJNIImpl : global::java.lang.Object, global::javax.xml.stream.XMLEventWriter, global::javax.xml.stream.util.XMLEventConsumer {
        private static readonly JClass clazz;
        private static readonly JMethod add_mid0;
        private static readonly JMethod add_mid1;
        private static readonly JMethod close_mid2;
        private static readonly JMethod flush_mid3;
        private static readonly JMethod getNamespaceContext_mid4;
        private static readonly JMethod getPrefix_mid5;
        private static readonly JMethod setPrefix_mid6;
        private static readonly JMethod setNamespaceContext_mid7;
        private static readonly JMethod setDefaultNamespace_mid8;
        static XMLEventWriterJNIImpl() {
            clazz = JClass.ForName("javax/xml/stream/XMLEventWriter");
            // add is overloaded in Java; these two IDs differ only by parameter descriptor, an
            // XMLEvent here and an XMLEventReader on the next line, and each C# overload must call
            // its own ID.
            add_mid0 = clazz.GetMethod("add", "(Ljavax/xml/stream/events/XMLEvent;)V");
            add_mid1 = clazz.GetMethod("add", "(Ljavax/xml/stream/XMLEventReader;)V");
            close_mid2 = clazz.GetMethod("close", "()V");
            flush_mid3 = clazz.GetMethod("flush", "()V");
            getNamespaceContext_mid4 = clazz.GetMethod("getNamespaceContext", "()Ljavax/xml/namespace/NamespaceContext;");
            getPrefix_mid5 = clazz.GetMethod("getPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            setPrefix_mid6 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;Ljava/lang/String;)V");
            setNamespaceContext_mid7 = clazz.GetMethod("setNamespaceContext", "(Ljavax/xml/namespace/NamespaceContext;)V");
            setDefaultNamespace_mid8 = clazz.GetMethod("setDefaultNamespace", "(Ljava/lang/String;)V");
        }
        public XMLEventWriterJNIImpl(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The @ prefix lets the C# method carry the Java name add as an ordinary identifier.
        /// </summary>
        public void @add(global::javax.xml.stream.events.XMLEvent arg0) {
            add_mid0.CallVoid(this, arg0);
        }
        public void @add(global::javax.xml.stream.XMLEventReader arg0) {
            add_mid1.CallVoid(this, arg0);
        }
        public void close() {
            close_mid2.CallVoid(this);
        }
        public void flush() {
            flush_mid3.CallVoid(this);
        }
        /// <summary>
        /// The Java NamespaceContext result is wrapped as NamespaceContextJNIImpl.
        /// </summary>
        public global::javax.xml.nameSpace.NamespaceContext getNamespaceContext() {
            return new global::javax.xml.nameSpace.NamespaceContextJNIImpl(getNamespaceContext_mid4.CallObject(this));
        }
        public global::java.lang.String getPrefix(global::java.lang.String arg0) {
            return new global::java.lang.String(getPrefix_mid5.CallObject(this, arg0));
        }
        /// <summary>
        /// Both String arguments are passed in descriptor order, so swapping them here would swap
        /// their meaning on the Java side.
        /// </summary>
        public void setPrefix(global::java.lang.String arg0, global::java.lang.String arg1) {
            setPrefix_mid6.CallVoid(this, arg0, arg1);
        }
        public void setNamespaceContext(global::javax.xml.nameSpace.NamespaceContext arg0) {
            setNamespaceContext_mid7.CallVoid(this, arg0);
        }
        public void setDefaultNamespace(global::java.lang.String arg0) {
            setDefaultNamespace_mid8.CallVoid(this, arg0);
        }
    }
}
