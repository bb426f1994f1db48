/*
 * Mirrors the Java SAXSource class over JNI, pairing an XMLReader with an InputSource as a
 * transform source. C# code can create one through three Java constructors or wrap an existing
 * object, then get and set the reader, input source and system ID. The static constructor resolves
 * three constructor handles, six instance method IDs and one static method ID. sourceToInputSource
 * is the one static call and uses no receiver.
 */
namespace javax.xml.transform.sax {
    using System;
    using Caffeine.Jni;
    
    public class SAXSource : global::java.lang.Object, global::javax.xml.transform.Source {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod getSystemId_mid0;
        private static readonly JMethod setSystemId_mid1;
        private static readonly JMethod getXMLReader_mid2;
        private static readonly JMethod sourceToInputSource_mid3;
        private static readonly JMethod getInputSource_mid4;
        private static readonly JMethod setXMLReader_mid5;
        private static readonly JMethod setInputSource_mid6;
        static SAXSource() {
            clazz = JClass.ForName("javax/xml/transform/sax/SAXSource");
            // Constructor handles are numbered in this order, so ctor0 takes an InputSource, ctor1
            // takes a reader and an InputSource, and ctor2 takes nothing; each C# constructor must
            // pass its matching handle.
            ctor0 = clazz.GetConstructor("(Lorg/xml/sax/InputSource;)V");
            ctor1 = clazz.GetConstructor("(Lorg/xml/sax/XMLReader;Lorg/xml/sax/InputSource;)V");
            ctor2 = clazz.GetConstructor("()V");
            getSystemId_mid0 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            setSystemId_mid1 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
            getXMLReader_mid2 = clazz.GetMethod("getXMLReader", "()Lorg/xml/sax/XMLReader;");
            // Resolved with GetStaticMethod because the Java method is static, and a static call
            // needs a static method ID.
            sourceToInputSource_mid3 = clazz.GetStaticMethod("sourceToInputSource", "(Ljavax/xml/transform/Source;)Lorg/xml/sax/InputSource;");
            getInputSource_mid4 = clazz.GetMethod("getInputSource", "()Lorg/xml/sax/InputSource;");
            setXMLReader_mid5 = clazz.GetMethod("setXMLReader", "(Lorg/xml/sax/XMLReader;)V");
            setInputSource_mid6 = clazz.GetMethod("setInputSource", "(Lorg/xml/sax/InputSource;)V");
        }
        public SAXSource(global::org.xml.sax.InputSource arg0) : base(ctor0, new object[] { arg0 }) {
        }
        /// <summary>
        /// The reader and the input source go into the argument array in descriptor order, reader
        /// first.
        /// </summary>
        public SAXSource(global::org.xml.sax.XMLReader arg0, global::org.xml.sax.InputSource arg1) : base(ctor1, new object[] { arg0, arg1 }) {
        }
        public SAXSource() : base(ctor2, new object[]{}) {
        }
        protected SAXSource(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public SAXSource(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public virtual global::java.lang.String getSystemId() {
            return new global::java.lang.String(getSystemId_mid0.CallObject(this));
        }
        public virtual void setSystemId(global::java.lang.String arg0) {
            setSystemId_mid1.CallVoid(this, arg0);
        }
        public virtual global::org.xml.sax.XMLReader getXMLReader() {
            return new global::org.xml.sax.XMLReaderJNIImpl(getXMLReader_mid2.CallObject(this));
        }
        /// <summary>
        /// The null receiver marks a static call; the Java result is wrapped in the C# InputSource
        /// class.
        /// </summary>
        public static global::org.xml.sax.InputSource sourceToInputSource(global::javax.xml.transform.Source arg0) {
            return new global::org.xml.sax.InputSource(sourceToInputSource_mid3.CallObject(null, arg0));
        }
        public virtual global::org.xml.sax.InputSource getInputSource() {
            // Unlike getXMLReader, the result is wrapped in the InputSource class itself rather
            // than in a JNIImpl type.
            return new global::org.xml.sax.InputSource(getInputSource_mid4.CallObject(this));
        }
        public virtual void setXMLReader(global::org.xml.sax.XMLReader arg0) {
            setXMLReader_mid5.CallVoid(this, arg0);
        }
        public virtual void setInputSource(global::org.xml.sax.InputSource arg0) {
            setInputSource_mid6.CallVoid(this, arg0);
        }
    }
}
