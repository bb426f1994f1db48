/*
 * Exposes the Java javax.xml.transform.TransformerException to C#, with calls routed through JNI
 * handles that the static constructor resolves once. The constructors create the Java object
 * through one of five constructor handles, while the JObject constructor wraps a reference that
 * already exists. Each instance method forwards to its cached method handle with this as the
 * target. For object results, it wraps the returned reference in a new C# wrapper of the declared
 * type. The printStackTrace, getCause and initCause overrides send those calls to the Java object
 * through this class's own handles.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.transform
{
    public unsafe class TransformerException : java.lang.Exception
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0, ctor1, ctor2, ctor3, ctor4;
        /// <summary>
        /// The three printStackTrace handles differ only by signature: one takes a PrintWriter, one
        /// takes nothing, and one takes a PrintStream.
        /// </summary>
        private readonly static JMethod getException_mid0, getLocator_mid1, getLocationAsString_mid2, getMessageAndLocation_mid3, setLocator_mid4, printStackTrace_mid5, printStackTrace_mid6, printStackTrace_mid7, getCause_mid8, initCause_mid9;

        static TransformerException()
        {
            clazz = JClass.ForName("javax/xml/transform/TransformerException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/xml/transform/SourceLocator;Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/xml/transform/SourceLocator;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            getException_mid0 = clazz.GetMethod("getException", "()Ljava/lang/Throwable;");
            getLocator_mid1 = clazz.GetMethod("getLocator", "()Ljavax/xml/transform/SourceLocator;");
            getLocationAsString_mid2 = clazz.GetMethod("getLocationAsString", "()Ljava/lang/String;");
            getMessageAndLocation_mid3 = clazz.GetMethod("getMessageAndLocation", "()Ljava/lang/String;");
            setLocator_mid4 = clazz.GetMethod("setLocator", "(Ljavax/xml/transform/SourceLocator;)V");
            printStackTrace_mid5 = clazz.GetMethod("printStackTrace", "(Ljava/io/PrintWriter;)V");
            printStackTrace_mid6 = clazz.GetMethod("printStackTrace", "()V");
            printStackTrace_mid7 = clazz.GetMethod("printStackTrace", "(Ljava/io/PrintStream;)V");
            getCause_mid8 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
            initCause_mid9 = clazz.GetMethod("initCause", "(Ljava/lang/Throwable;)Ljava/lang/Throwable;");
        }

        public TransformerException(java.lang.String arg0, SourceLocator arg1, java.lang.Throwable arg2) : base(ctor0, arg0, arg1, arg2)
        {
        }

        public TransformerException(java.lang.String arg0, SourceLocator arg1) : base(ctor1, arg0, arg1)
        {
        }

        public TransformerException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }

        public TransformerException(java.lang.Throwable arg0) : base(ctor3, arg0)
        {
        }

        public TransformerException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor4, arg0, arg1)
        {
        }

        /// <summary>
        /// Subclasses such as TransformerConfigurationException call this with their own
        /// constructor handles, so the Java object gets the subclass type.
        /// </summary>
        protected TransformerException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java reference, such as one returned from a call, as this type.
        /// </summary>
        public TransformerException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.lang.Throwable getException()
        {
            // Returns a new plain Throwable wrapper, so C# type checks on the result see
            // java.lang.Throwable even when the Java object is a subclass.
            return new java.lang.Throwable(getException_mid0.CallObject(this));
        }

        public virtual SourceLocator getLocator()
        {
            // The declared return type is SourceLocator, so the reference is wrapped in
            // SourceLocatorJNIImpl.
            return new SourceLocatorJNIImpl(getLocator_mid1.CallObject(this));
        }

        public virtual java.lang.String getLocationAsString()
        {
            return new java.lang.String(getLocationAsString_mid2.CallObject(this));
        }

        public virtual java.lang.String getMessageAndLocation()
        {
            return new java.lang.String(getMessageAndLocation_mid3.CallObject(this));
        }

        public virtual void setLocator(SourceLocator arg0)
        {
            setLocator_mid4.CallVoid(this, arg0);
        }

        public override void printStackTrace(java.io.PrintWriter arg0)
        {
            printStackTrace_mid5.CallVoid(this, arg0);
        }

        public override void printStackTrace()
        {
            printStackTrace_mid6.CallVoid(this);
        }

        public override void printStackTrace(java.io.PrintStream arg0)
        {
            printStackTrace_mid7.CallVoid(this, arg0);
        }

        public override java.lang.Throwable getCause()
        {
            return new java.lang.Throwable(getCause_mid8.CallObject(this));
        }

        public override java.lang.Throwable initCause(java.lang.Throwable arg0)
        {
            // The result is a new wrapper around the returned reference, so it is never the same
            // C# object as this, even if Java returns the same exception.
            return new java.lang.Throwable(initCause_mid9.CallObject(this, arg0));
        }
    }
}
